' Loads the profit-and-loss figures for the current assessee into the P&L spreadsheet, plus a few
' balance-sheet cells, reading from the database through Connect. FillPLAccount first counts the
' FinPLFirm rows for the assessee and financial year. If there are none, it falls back to summed
' book-account totals keyed by assessment year and fills only a handful of summary cells.
' Otherwise it sums every FinPLFirm column and writes each total into a fixed row of column 7.
' Along the way it calls FillsprPL1Details to populate the detail sheets. It depends on form-level
' state (strsql, dt1, intAssesseeNo, strFY, strAY), which must be set before it is called.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "Balance Sheet Form Selection"
    ''' <summary>
    ''' Chooses one of two sources for the P&amp;L figures based on whether FinPLFirm has data for
    ''' the assessee and year, then copies the aggregated values into sheet cells. Every amount
    ''' passes through Val, so a NULL sum (read back as an empty string) lands in the cell as 0
    ''' rather than raising an error.
    ''' </summary>
    Private Sub FillPLAccount()
        ' Despite its name, row is the column index: it stays 7 and is the second argument of
        ' every sprPLAccount Cells call, whose first argument is the sheet row. col is reused
        ' below to hold the FinPLFirm row count.
        Dim row As Short = 7
        Dim col As Short = 0

        ' FY is compared as a quoted string and AssesseeNo as a bare number, both concatenated
        ' straight into the SQL text.
        strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
        ' The scalar count is converted through its string form with Val, so a result of "3"
        ' becomes 3 and routes to the detailed branch.
        col = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        ' A count of zero means no detailed P&L rows exist for this FY, so only the summary totals
        ' from BookAccountDetails are shown.
        If col = 0 Then
            ' This fallback filters on assessment year (strAY), not financial year. Because the
            ' SUMs have no GROUP BY, the query returns a single row even when nothing matches, and
            ' its sums are then NULL.
            strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
            dt1 = New DataTable
            dt1 = Connect.GetTable(strsql)
            ' Guards the reads below; with an ungrouped aggregate this is normally true, and NULL
            ' sums still reach the cells as 0 via Val.
            If dt1.Rows.Count > 0 Then
                ' Rows 141 to 143 of the P&L sheet are the same summary cells the detailed branch
                ' fills from GrossReceipt, GrossProfit and GrossExpenses. Either source therefore
                ' ends up in the same place.
                sprPLAccount_Sheet1.Cells(141, row).Value = Val(dt1.Rows(0).Item("GrossReceipts").ToString)
                sprPLAccount_Sheet1.Cells(142, row).Value = Val(dt1.Rows(0).Item("GrossProfit").ToString)
                sprPLAccount_Sheet1.Cells(143, row).Value = Val(dt1.Rows(0).Item("Expences").ToString)
                ' The balance-sheet cells use a literal column 7 rather than the row variable, but
                ' it is the same column. Rows 124 to 127 receive debtors, creditors, stock and
                ' cash, and only this fallback branch writes them.
                sprBalanceSheet_Sheet1.Cells(124, 7).Value = Val(dt1.Rows(0).Item("SundryDebtors").ToString)
                sprBalanceSheet_Sheet1.Cells(125, 7).Value = Val(dt1.Rows(0).Item("SundryCreditors").ToString)
                sprBalanceSheet_Sheet1.Cells(126, 7).Value = Val(dt1.Rows(0).Item("StockInTrade").ToString)
                sprBalanceSheet_Sheet1.Cells(127, 7).Value = Val(dt1.Rows(0).Item("CashBalance").ToString)
            End If
        Else

            ' One SUM per FinPLFirm column, each aliased with the exact name read back through
            ' Item below. Renaming an alias here without changing the matching Item call would
            ' make that read fail at run time.
            strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, " _
                   & "SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, " _
                   & "SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, " _
                   & "SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, " _
                   & "SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, " _
                   & "SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, " _
                   & "SUM(RawMaterialCS) AS RawMaterialCS,SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, SUM(RawMaterialOS) AS RawMaterialOS, " _
                   & "SUM(WorkInProgressOS) AS WorkInProgressOS, SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, " _
                   & "SUM(SplAdditionalDuty) AS SplAdditionalDuty,SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, " _
                   & "SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight,SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery," _
                   & "SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund," _
                   & "SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality," _
                   & "SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp," _
                   & "SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, SUM(TelephoneExpense) AS TelephoneExpense, " _
                   & "SUM(GuestHouseExpense) AS GuestHouseExpense, SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, " _
                   & "SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp,SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, SUM(DeferredTaxProvision) AS DeferredTaxProvision,SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(GrossReceipt) AS GrossReceipt, SUM(GrossProfit) AS GrossProfit,SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia , SUM(InterestOthersInIndia) AS InterestOthersInIndia, SUM(GrossExpenses) AS GrossExpenses, SUM(NetProfit) AS NetProfit,SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,sum(GrossProfession) as GrossProfession " _
                   & "FROM FinPLFirm WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString & "'"

            Dim DTable As DataTable
            ' The table comes back with one column per alias above. Since the SELECT has only
            ' aggregates, it holds exactly one row whenever the query succeeds.
            DTable = Connect.GetTable(strsql)
            If DTable.Rows.Count > 0 Then
                ' With a single aggregate row this loop body runs once. Any additional rows would
                ' simply overwrite the same column-7 cells, because the target column never
                ' changes with row1.
                For row1 As Integer = 0 To DTable.Rows.Count - 1
                    ' Rows 2 to 24 are assigned through Text, so the Double from Val is stored as
                    ' its string form; for example, "1500.50" becomes 1500.5 and is shown as
                    ' "1500.5". From row 26 onward the code assigns Value instead.
                    sprPLAccount_Sheet1.Cells(2, row).Text = Val(DTable.Rows(row1).Item("SaleOfGoods").ToString)
                    sprPLAccount_Sheet1.Cells(3, row).Text = Val(DTable.Rows(row1).Item("SaleOfService").ToString)
                    ' The detail sheet is filled whenever the summed column is not NULL, that is,
                    ' when at least one FinPLFirm row has a value. Even a sum of 0 triggers it;
                    ' only an all-NULL column skips it.
                    If DTable.Rows(row1).Item("OtherOperatingRevenue").ToString <> "" Then FillsprPL1Details("Other Operating revenues 1-PL", sprPLDetails1_Sheet1)
                    sprPLAccount_Sheet1.Cells(5, row).Text = Val(DTable.Rows(row1).Item("OtherOperatingRevenue").ToString)
                    ' The professional-receipts total goes to row 7. Rows not written here, such
                    ' as 4, 6, 8 and 13 to 15, keep whatever the sheet already holds.
                    sprPLAccount_Sheet1.Cells(7, row).Text = Val(DTable.Rows(row1).Item("GrossProfession").ToString)
                    sprPLAccount_Sheet1.Cells(9, row).Text = Val(DTable.Rows(row1).Item("UnionExciseDuty").ToString)
                    sprPLAccount_Sheet1.Cells(10, row).Text = Val(DTable.Rows(row1).Item("ServiceTax").ToString)
                    sprPLAccount_Sheet1.Cells(11, row).Text = Val(DTable.Rows(row1).Item("VATSalesTax").ToString)
                    sprPLAccount_Sheet1.Cells(12, row).Text = Val(DTable.Rows(row1).Item("AnyOtherTax").ToString)
                    sprPLAccount_Sheet1.Cells(16, row).Text = Val(DTable.Rows(row1).Item("RentOI").ToString)
                    sprPLAccount_Sheet1.Cells(17, row).Text = Val(DTable.Rows(row1).Item("CommissionOI").ToString)
                    sprPLAccount_Sheet1.Cells(18, row).Text = Val(DTable.Rows(row1).Item("DividendOI").ToString)
                    sprPLAccount_Sheet1.Cells(19, row).Text = Val(DTable.Rows(row1).Item("InterestOI").ToString)
                    sprPLAccount_Sheet1.Cells(20, row).Text = Val(DTable.Rows(row1).Item("ProfitOnFixdAssetOI").ToString)
                    sprPLAccount_Sheet1.Cells(21, row).Text = Val(DTable.Rows(row1).Item("ProfitOnSaleOfInvestmentOI").ToString)
                    sprPLAccount_Sheet1.Cells(22, row).Text = Val(DTable.Rows(row1).Item("ProfitOnSaleOfOtherInvestmentOI").ToString)
                    sprPLAccount_Sheet1.Cells(23, row).Text = Val(DTable.Rows(row1).Item("ProfitOnCurrFluctationOI").ToString)
                    sprPLAccount_Sheet1.Cells(24, row).Text = Val(DTable.Rows(row1).Item("ProfitOnAgriIncome").ToString)
                    ' The other-income total is written before the detail call on the next line,
                    ' the reverse of the order used for operating revenue at row 5.
                    sprPLAccount_Sheet1.Cells(26, row).Value = Val(DTable.Rows(row1).Item("ProfitOnAnyOtherIncome").ToString)
                    ' Uses the same non-NULL test as above, filling the second detail sheet with
                    ' the "Any other income" breakdown.
                    If DTable.Rows(row1).Item("ProfitOnAnyOtherIncome").ToString <> "" Then FillsprPL1Details("Any other income 1-PL", sprPLDetails2_Sheet1)
                    ' Closing stock goes to rows 29 to 31 (raw material, work in progress,
                    ' finished goods), and opening stock follows at rows 35 to 37 in the same
                    ' order.
                    sprPLAccount_Sheet1.Cells(29, row).Value = Val(DTable.Rows(row1).Item("RawMaterialCS").ToString)
                    sprPLAccount_Sheet1.Cells(30, row).Value = Val(DTable.Rows(row1).Item("WorkInProgressCS").ToString)
                    sprPLAccount_Sheet1.Cells(31, row).Value = Val(DTable.Rows(row1).Item("FinishedGoodsCS").ToString)
                    sprPLAccount_Sheet1.Cells(35, row).Value = Val(DTable.Rows(row1).Item("RawMaterialOS").ToString)
                    sprPLAccount_Sheet1.Cells(36, row).Value = Val(DTable.Rows(row1).Item("WorkInProgressOS").ToString)
                    sprPLAccount_Sheet1.Cells(37, row).Value = Val(DTable.Rows(row1).Item("FinishedGoodsOS").ToString)
                    sprPLAccount_Sheet1.Cells(39, row).Value = Val(DTable.Rows(row1).Item("Purchases").ToString)
                    ' Rows 41 to 47 hold the duties and taxes on purchases, the DT-suffixed
                    ' columns. They mirror the GT-suffixed group written later at rows 105 to 109.
                    sprPLAccount_Sheet1.Cells(41, row).Value = Val(DTable.Rows(row1).Item("CustomDuty").ToString)
                    sprPLAccount_Sheet1.Cells(42, row).Value = Val(DTable.Rows(row1).Item("CounterVailingDuty").ToString)
                    sprPLAccount_Sheet1.Cells(43, row).Value = Val(DTable.Rows(row1).Item("SplAdditionalDuty").ToString)
                    sprPLAccount_Sheet1.Cells(44, row).Value = Val(DTable.Rows(row1).Item("UnionExciseDutyDT").ToString)
                    sprPLAccount_Sheet1.Cells(45, row).Value = Val(DTable.Rows(row1).Item("ServiceTaxDT").ToString)
                    sprPLAccount_Sheet1.Cells(46, row).Value = Val(DTable.Rows(row1).Item("VatSalesTaxDT").ToString)
                    sprPLAccount_Sheet1.Cells(47, row).Value = Val(DTable.Rows(row1).Item("AnyOtherTaxDT").ToString)
                    sprPLAccount_Sheet1.Cells(49, row).Value = Val(DTable.Rows(row1).Item("Freight").ToString)
                    sprPLAccount_Sheet1.Cells(50, row).Value = Val(DTable.Rows(row1).Item("ConsumptionToStores").ToString)
                    sprPLAccount_Sheet1.Cells(51, row).Value = Val(DTable.Rows(row1).Item("PowerAndFuels").ToString)
                    sprPLAccount_Sheet1.Cells(52, row).Value = Val(DTable.Rows(row1).Item("Rent").ToString)
                    sprPLAccount_Sheet1.Cells(53, row).Value = Val(DTable.Rows(row1).Item("RepairToBuilding").ToString)
                    sprPLAccount_Sheet1.Cells(54, row).Value = Val(DTable.Rows(row1).Item("RepairToMachinery").ToString)
                    ' Employee costs run through rows 56 to 65 without gaps, one FinPLFirm column
                    ' per row.
                    sprPLAccount_Sheet1.Cells(56, row).Value = Val(DTable.Rows(row1).Item("SalariesAndWages").ToString)
                    sprPLAccount_Sheet1.Cells(57, row).Value = Val(DTable.Rows(row1).Item("Bonus").ToString)
                    sprPLAccount_Sheet1.Cells(58, row).Value = Val(DTable.Rows(row1).Item("ReimbursementOfMedicalExpense").ToString)
                    sprPLAccount_Sheet1.Cells(59, row).Value = Val(DTable.Rows(row1).Item("LeaveEncashment").ToString)
                    sprPLAccount_Sheet1.Cells(60, row).Value = Val(DTable.Rows(row1).Item("LeaveTravelBenefit").ToString)
                    sprPLAccount_Sheet1.Cells(61, row).Value = Val(DTable.Rows(row1).Item("ContSupernnuationFund").ToString)
                    sprPLAccount_Sheet1.Cells(62, row).Value = Val(DTable.Rows(row1).Item("ContProvidentFund").ToString)
                    sprPLAccount_Sheet1.Cells(63, row).Value = Val(DTable.Rows(row1).Item("ContGratuityFund").ToString)
                    sprPLAccount_Sheet1.Cells(64, row).Value = Val(DTable.Rows(row1).Item("ContOtherFund").ToString)
                    sprPLAccount_Sheet1.Cells(65, row).Value = Val(DTable.Rows(row1).Item("AnyOtherBenefitToEmp").ToString)
                    ' The compensation amount is stored as a number in row 68, and the check on
                    ' the next line reads it back from the cell rather than from the table.
                    sprPLAccount_Sheet1.Cells(68, row).Value = Val(DTable.Rows(row1).Item("WhetherCompesionatAmtPaid").ToString)
                    ' Only a positive amount sets row 67 to "Yes"; for example, 2500 gives "Yes".
                    ' Zero or a negative amount leaves row 67 as it was; it is never set to "No"
                    ' here.
                    If Val(sprPLAccount_Sheet1.Cells(68, row).Value) > 0 Then sprPLAccount_Sheet1.Cells(67, row).Text = "Yes"
                    sprPLAccount_Sheet1.Cells(70, row).Value = Val(DTable.Rows(row1).Item("MedicalInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(71, row).Value = Val(DTable.Rows(row1).Item("LifeInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(72, row).Value = Val(DTable.Rows(row1).Item("KeymanInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(73, row).Value = Val(DTable.Rows(row1).Item("OtherInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(75, row).Value = Val(DTable.Rows(row1).Item("WorkMenStaffExpense").ToString)
                    sprPLAccount_Sheet1.Cells(76, row).Value = Val(DTable.Rows(row1).Item("Entertainment").ToString)
                    sprPLAccount_Sheet1.Cells(77, row).Value = Val(DTable.Rows(row1).Item("Hospitality").ToString)
                    sprPLAccount_Sheet1.Cells(78, row).Value = Val(DTable.Rows(row1).Item("Conference").ToString)
                    sprPLAccount_Sheet1.Cells(79, row).Value = Val(DTable.Rows(row1).Item("SalesPromotion").ToString)
                    sprPLAccount_Sheet1.Cells(80, row).Value = Val(DTable.Rows(row1).Item("Advertisement").ToString)
                    ' Commission, royalty and consultancy each split into a foreign-company row
                    ' and an "other" row, at 82/83, 86/87 and 90/91.
                    sprPLAccount_Sheet1.Cells(82, row).Value = Val(DTable.Rows(row1).Item("CommissionForeignComp").ToString)
                    sprPLAccount_Sheet1.Cells(83, row).Value = Val(DTable.Rows(row1).Item("CommissionOther").ToString)
                    sprPLAccount_Sheet1.Cells(86, row).Value = Val(DTable.Rows(row1).Item("RoyaltyForeignComp").ToString)
                    sprPLAccount_Sheet1.Cells(87, row).Value = Val(DTable.Rows(row1).Item("RoyaltyOther").ToString)
                    sprPLAccount_Sheet1.Cells(90, row).Value = Val(DTable.Rows(row1).Item("ConsultForeignComp").ToString)
                    sprPLAccount_Sheet1.Cells(91, row).Value = Val(DTable.Rows(row1).Item("ConsultOther").ToString)
                    sprPLAccount_Sheet1.Cells(93, row).Value = Val(DTable.Rows(row1).Item("HotelLodging").ToString)
                    sprPLAccount_Sheet1.Cells(94, row).Value = Val(DTable.Rows(row1).Item("TravellingExpense").ToString)
                    sprPLAccount_Sheet1.Cells(95, row).Value = Val(DTable.Rows(row1).Item("ForeignTravellingExpense").ToString)
                    sprPLAccount_Sheet1.Cells(96, row).Value = Val(DTable.Rows(row1).Item("ConveyanceExpense").ToString)
                    sprPLAccount_Sheet1.Cells(97, row).Value = Val(DTable.Rows(row1).Item("TelephoneExpense").ToString)
                    sprPLAccount_Sheet1.Cells(98, row).Value = Val(DTable.Rows(row1).Item("GuestHouseExpense").ToString)
                    sprPLAccount_Sheet1.Cells(99, row).Value = Val(DTable.Rows(row1).Item("ClubExpense").ToString)
                    sprPLAccount_Sheet1.Cells(100, row).Value = Val(DTable.Rows(row1).Item("FestivalExpense").ToString)
                    sprPLAccount_Sheet1.Cells(101, row).Value = Val(DTable.Rows(row1).Item("Scholarship").ToString)
                    sprPLAccount_Sheet1.Cells(102, row).Value = Val(DTable.Rows(row1).Item("Gift").ToString)
                    sprPLAccount_Sheet1.Cells(103, row).Value = Val(DTable.Rows(row1).Item("Donation").ToString)
                    sprPLAccount_Sheet1.Cells(105, row).Value = Val(DTable.Rows(row1).Item("UnionExciseDutyGT").ToString)
                    sprPLAccount_Sheet1.Cells(106, row).Value = Val(DTable.Rows(row1).Item("ServiceTaxGT").ToString)
                    sprPLAccount_Sheet1.Cells(107, row).Value = Val(DTable.Rows(row1).Item("VatSalesGT").ToString)
                    sprPLAccount_Sheet1.Cells(108, row).Value = Val(DTable.Rows(row1).Item("CessGT").ToString)
                    sprPLAccount_Sheet1.Cells(109, row).Value = Val(DTable.Rows(row1).Item("AnyOtherCessGT").ToString)
                    ' Audit fee and salary remuneration go to rows 111 and 112, immediately before
                    ' the other-expenses total at row 114.
                    sprPLAccount_Sheet1.Cells(111, row).Value = Val(DTable.Rows(row1).Item("AuditFee").ToString)
                    sprPLAccount_Sheet1.Cells(112, row).Value = Val(DTable.Rows(row1).Item("SalaryRenumeration").ToString)
                    ' If OtherExpenses has any non-NULL value, the third detail sheet is filled
                    ' before the total is written to row 114.
                    If DTable.Rows(row1).Item("OtherExpenses").ToString <> "" Then FillsprPL1Details("Other Expences 1-PL", sprPLDetails3_Sheet1)
                    sprPLAccount_Sheet1.Cells(114, row).Value = Val(DTable.Rows(row1).Item("OtherExpenses").ToString)
                    ' The same non-NULL test drives the bad-debts breakdown into the fourth detail
                    ' sheet. The total goes to row 116 and its two sub-splits to rows 117 and 118.
                    If DTable.Rows(row1).Item("BadDebts").ToString <> "" Then FillsprPL1Details("Bad debts 1-PL", sprPLDetails4_Sheet1)
                    sprPLAccount_Sheet1.Cells(116, row).Value = Val(DTable.Rows(row1).Item("BadDebts").ToString)
                    sprPLAccount_Sheet1.Cells(117, row).Value = Val(DTable.Rows(row1).Item("BadDebtOneLakhMore").ToString)
                    sprPLAccount_Sheet1.Cells(118, row).Value = Val(DTable.Rows(row1).Item("BadDebtOneLakhLess").ToString)
                    sprPLAccount_Sheet1.Cells(120, row).Value = Val(DTable.Rows(row1).Item("ProvisoForDoubtfulDebt").ToString)
                    sprPLAccount_Sheet1.Cells(121, row).Value = Val(DTable.Rows(row1).Item("OtherProvision").ToString)
                    ' Interest appears twice: foreign-company and other interest at rows 125 and
                    ' 126, then the in-India amounts at rows 128 and 129.
                    sprPLAccount_Sheet1.Cells(125, row).Value = Val(DTable.Rows(row1).Item("InterestForeignComp").ToString)
                    sprPLAccount_Sheet1.Cells(126, row).Value = Val(DTable.Rows(row1).Item("InterstOthers").ToString)
                    sprPLAccount_Sheet1.Cells(128, row).Value = Val(DTable.Rows(row1).Item("InterestAmountInindia").ToString)
                    sprPLAccount_Sheet1.Cells(129, row).Value = Val(DTable.Rows(row1).Item("InterestOthersInIndia").ToString)
                    sprPLAccount_Sheet1.Cells(131, row).Value = Val(DTable.Rows(row1).Item("Depreciation").ToString)
                    ' Current and deferred tax provisions sit in adjacent rows 133 and 134, after
                    ' depreciation at row 131.
                    sprPLAccount_Sheet1.Cells(133, row).Value = Val(DTable.Rows(row1).Item("CurrentTaxProvision").ToString)
                    sprPLAccount_Sheet1.Cells(134, row).Value = Val(DTable.Rows(row1).Item("DeferredTaxProvision").ToString)
                    sprPLAccount_Sheet1.Cells(136, row).Value = Val(DTable.Rows(row1).Item("BFLossesFrmPreviousYr").ToString)
                    sprPLAccount_Sheet1.Cells(138, row).Value = Val(DTable.Rows(row1).Item("ReservedAndSurplus").ToString)
                    ' This reads GrossReceipt (singular), whereas the fallback branch reads
                    ' GrossReceipts. Each name must match the alias in its own query.
                    sprPLAccount_Sheet1.Cells(141, row).Value = Val(DTable.Rows(row1).Item("GrossReceipt").ToString)
                    sprPLAccount_Sheet1.Cells(142, row).Value = Val(DTable.Rows(row1).Item("GrossProfit").ToString)
                    sprPLAccount_Sheet1.Cells(143, row).Value = Val(DTable.Rows(row1).Item("GrossExpenses").ToString)
                    ' Net profit (row 144) is written only in this branch. When the fallback path
                    ' runs, row 144 keeps its previous contents.
                    sprPLAccount_Sheet1.Cells(144, row).Value = Val(DTable.Rows(row1).Item("NetProfit").ToString)

                Next
            End If
        End If
    End Sub
#End Region
End Class
