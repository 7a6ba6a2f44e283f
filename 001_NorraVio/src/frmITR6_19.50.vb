' Fills the form's manufacturing, trading and profit-and-loss grids from FinPLCompany for the
' current assessee (intAssesseeNo) and year (strFY). It first checks that any row exists for that
' pair. It then reads the per-column totals in one aggregate query and writes each total into
' column 6 of a fixed row on one of the three sheets. For a few catch-all lines it also calls
' FillBSPLDetails. When bad debts are non-zero, it copies matching IT_TablePrint rows into
' dtPL_OthBadD. Finally it calls the three sheets' Change handlers so they run after every cell
' has been written.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS.XML
Imports System.Security.Cryptography


Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses class-level state it does not declare (strsql, dt1, dtrow, intM, strAY, dtPL_OthBadD),
    ''' so their values persist after it returns. Every value is written by fixed row index, so
    ''' moving a row on a sheet means editing the matching line here.
    ''' </summary>
    Private Sub FillPLAccount()
        Dim clm As Integer
        ' Column 6 holds the amounts on all three sheets. The FillBSPLDetails calls and the
        ' bad-debt rows read the Tag of column 5 in the same row instead.
        clm = 6
        ' Existence check only. It makes sure the sheets are filled only when at least one
        ' FinPLCompany row matches the assessee and year. strFY is compared as quoted text.
        strsql = "SELECT FY FROM FinPLCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        Dim dtblstk As DataTable
        dtblstk = GetTable(strsql)
        ' With no matching row, no cell is written and the sheets keep their current contents. The
        ' Change handlers at the end still run.
        If dtblstk.Rows.Count > 0 Then
            ' One aggregate with no GROUP BY, so all rows for the assessee and year collapse into
            ' a single row of totals. A column that is NULL in every row sums to NULL, not 0. For
            ' example, two rows with OpeningStock 1000 and 250 give 1250.
            strsql = "SELECT SUM(GrossReceiptSales) AS GrossReceiptSales, SUM(GrossReceiptService) AS GrossReceiptService, SUM(GrossReceiptRevenue) AS GrossReceiptRevenue,SUM(GrossReceiptFinancial) AS GrossReceiptFinancial, SUM(UnionExciseDuties) AS UnionExciseDuties, SUM(ServiceTax) AS ServiceTax, SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty,SUM(Interest) AS Interest, SUM(Dividend) AS Dividend, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome, SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation,SUM(AgricultureIncome) AS AgricultureIncome, SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStock) AS ClosingStock, SUM(ClosingStockWorkInProgress)  AS ClosingStockWorkInProgress,SUM(ClosingStockFinishedGood) AS ClosingStockFinishedGood, SUM(OpeningStock) AS OpeningStock, SUM(OpeningStockWorkInProgress) AS OpeningStockWorkInProgress,SUM(OpeningStockFinishedGood) AS OpeningStockFinishedGood, SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty,SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase, SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase,SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption, SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding,SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages, SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement,SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF)AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit, SUM(FBTPaid) AS FBTPaid,SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences,SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality, SUM(Conference) AS Conference, SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement,SUM(Commission) AS Commission, SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyNonResident) AS RoyaltyNonResident, SUM(RoyaltyOthers) AS RoyaltyOthers, SUM(ProfessionalNonResident)  AS ProfessionalNonResident,SUM(ProfessionalOthers) AS ProfessionalOthers, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences) AS TravelingExpences, SUM(TravelingExpencesInclude)  AS TravelingExpencesInclude,SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences, SUM(GuestHouseExpences) AS GuestHouseExpences,SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences, SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation) AS Donation,SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid, SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid) AS AnyOtherRatePaid,SUM(AuditFee) AS AuditFee, SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BadDebtsMoreThanLakh) AS BadDebtsMoreThanLakh, SUM(BadDebtsLessThanLakh) AS BadDebtsLessThanLakh,SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision, SUM(InterestAmount) AS InterestAmount, SUM(InterestOthers) AS InterestOthers,SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear,SUM(TransferToReserveSurplus) AS TransferToReserveSurplus, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend,SUM(CGST) AS CGST,SUM(SGST) AS SGST,SUM(IGST) AS IGST,SUM(UGST) AS UGST,SUM(CGSTOnPurchase) AS CGSTOnPurchase,SUM(SGSTOnPurchase) AS SGSTOnPurchase,SUM(IGSTOnPurchase) AS IGSTOnPurchase,SUM(UGSTOnPurchase) AS UGSTOnPurchase,SUM(CGSTPaid) AS CGSTPaid,SUM(SGSTPaid) AS SGSTPaid,SUM(IGSTPaid) AS IGSTPaid,SUM(UGSTPaid) AS UGSTPaid,SUM(taxondividendearlyyrs) AS taxondividendearlyyrs, sum(AnyOtherApp) as AnyOtherApp, SUM(RegularBookGrossReceipt) AS RegularBookGrossReceipt, SUM(RegularBookGrossProfit) AS RegularBookGrossProfit, SUM(RegularBookExpenses) AS RegularBookExpenses, SUM(RegularBookNetProfit) AS RegularBookNetProfit,sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString & "'"
            dtblstk = GetTable(strsql)
            ' An aggregate query without GROUP BY yields exactly one row, so in practice only
            ' Rows(0) is ever read.
            If dtblstk.Rows.Count > 0 Then
                ' Each cell gets Val of the total's text. A NULL total becomes DBNull, whose
                ' ToString is "", and Val("") is 0, so missing figures show as 0. Val reads only
                ' the leading number and always takes "." as the decimal point.
                sprManuAc_Sheet1.Cells(1, clm).Value = Val(dtblstk.Rows(0).Item("OpeningStock").ToString().ToString())
                sprManuAc_Sheet1.Cells(2, clm).Value = Val(dtblstk.Rows(0).Item("OpeningStockWorkInProgress").ToString())

                ' Manufacturing-account rows 3, 6, 10, 11 and 18 to 20 are not written here, so
                ' whatever they hold is left as it is.
                sprManuAc_Sheet1.Cells(4, clm).Value = Val(dtblstk.Rows(0).Item("manu_Purchase").ToString())
                sprManuAc_Sheet1.Cells(5, clm).Value = Val(dtblstk.Rows(0).Item("manu_DirectWages").ToString())
                sprManuAc_Sheet1.Cells(7, clm).Value = Val(dtblstk.Rows(0).Item("manu_Carriageinward").ToString())
                sprManuAc_Sheet1.Cells(8, clm).Value = Val(dtblstk.Rows(0).Item("manu_Power").ToString())
                sprManuAc_Sheet1.Cells(9, clm).Value = Val(dtblstk.Rows(0).Item("manu_OtherDirect").ToString())
                sprManuAc_Sheet1.Cells(12, clm).Value = Val(dtblstk.Rows(0).Item("manu_Indirectwages").ToString())
                sprManuAc_Sheet1.Cells(13, clm).Value = Val(dtblstk.Rows(0).Item("manu_FactoryRent").ToString())
                sprManuAc_Sheet1.Cells(14, clm).Value = Val(dtblstk.Rows(0).Item("manu_FactoryInsu").ToString())
                sprManuAc_Sheet1.Cells(15, clm).Value = Val(dtblstk.Rows(0).Item("manu_FactoryFuel").ToString())
                sprManuAc_Sheet1.Cells(16, clm).Value = Val(dtblstk.Rows(0).Item("manu_FactoryGen").ToString())
                sprManuAc_Sheet1.Cells(17, clm).Value = Val(dtblstk.Rows(0).Item("manu_Depreciation").ToString())

                ' Closing stock and closing work in progress go to rows 21 and 22 of the
                ' manufacturing sheet. The opening values went to rows 1 and 2.
                sprManuAc_Sheet1.Cells(21, clm).Value = Val(dtblstk.Rows(0).Item("ClosingStock").ToString())
                sprManuAc_Sheet1.Cells(22, clm).Value = Val(dtblstk.Rows(0).Item("ClosingStockWorkInProgress").ToString())
                ' The trading sheet starts at row 2. Receipts fill rows 2 to 4 and 6, and duties
                ' fill rows 8 to 15.
                sprTrading_Sheet1.Cells(2, clm).Value = Val(dtblstk.Rows(0).Item("GrossReceiptSales").ToString())
                sprTrading_Sheet1.Cells(3, clm).Value = Val(dtblstk.Rows(0).Item("GrossReceiptService").ToString())
                sprTrading_Sheet1.Cells(4, clm).Value = Val(dtblstk.Rows(0).Item("GrossReceiptRevenue").ToString())
                ' This tests the raw text, not the value. FillBSPLDetails is skipped only when the
                ' total is NULL. A total of "0" still triggers it, for example when every row
                ' stores 0 rather than NULL.
                If dtblstk.Rows(0).Item("GrossReceiptRevenue").ToString() <> "" Then
                    ' The third argument is the Tag of column 5 in the same row (row 4). The cell
                    ' value written just above is in column 6.
                    FillBSPLDetails("Other operating revenues-Trading", "FinPLCompany", sprTrading_Sheet1.Cells(4, 5).Tag, "")
                End If

                sprTrading_Sheet1.Cells(6, clm).Value = Val(dtblstk.Rows(0).Item("GrossReceiptFinancial").ToString())

                sprTrading_Sheet1.Cells(8, clm).Value = Val(dtblstk.Rows(0).Item("UnionExciseDuties").ToString())
                sprTrading_Sheet1.Cells(9, clm).Value = Val(dtblstk.Rows(0).Item("ServiceTax").ToString())
                sprTrading_Sheet1.Cells(10, clm).Value = Val(dtblstk.Rows(0).Item("VAT").ToString())

                ' CGST, SGST, IGST and UGST sit in rows 11 to 14 between VAT and the catch-all
                ' duty row. They mirror the purchase-side rows 34 to 37 further down.
                sprTrading_Sheet1.Cells(11, clm).Value = Val(dtblstk.Rows(0).Item("CGST").ToString())
                sprTrading_Sheet1.Cells(12, clm).Value = Val(dtblstk.Rows(0).Item("SGST").ToString())
                sprTrading_Sheet1.Cells(13, clm).Value = Val(dtblstk.Rows(0).Item("IGST").ToString())
                sprTrading_Sheet1.Cells(14, clm).Value = Val(dtblstk.Rows(0).Item("UGST").ToString())
                sprTrading_Sheet1.Cells(15, clm).Value = Val(dtblstk.Rows(0).Item("AnyOtherDuty").ToString())
                ' Closing stock of finished goods is in row 18 and the opening figure in row 20 on
                ' the trading sheet. Raw-material and work-in-progress stock are on the
                ' manufacturing sheet.
                sprTrading_Sheet1.Cells(18, clm).Value = Val(dtblstk.Rows(0).Item("ClosingStockFinishedGood").ToString())
                sprTrading_Sheet1.Cells(20, clm).Value = Val(dtblstk.Rows(0).Item("OpeningStockFinishedGood").ToString())
                sprTrading_Sheet1.Cells(21, clm).Value = Val(dtblstk.Rows(0).Item("Purchases").ToString())

                sprTrading_Sheet1.Cells(23, clm).Value = Val(dtblstk.Rows(0).Item("tra_Carriageinward").ToString())
                sprTrading_Sheet1.Cells(24, clm).Value = Val(dtblstk.Rows(0).Item("tra_power").ToString())
                sprTrading_Sheet1.Cells(25, clm).Value = Val(dtblstk.Rows(0).Item("tra_otherExpe").ToString())
                ' Same NULL-versus-value test as the revenue line. The details call is keyed to
                ' the Tag of row 25, column 5.
                If dtblstk.Rows(0).Item("tra_otherExpe").ToString() <> "" Then
                    FillBSPLDetails("Other direct expenses-Trading", "FinPLCompany", sprTrading_Sheet1.Cells(25, 5).Tag, "")
                End If
                ' Purchase-side duties and taxes fill rows 28 to 38 in one contiguous block. The
                ' column order in the query does not match the row order here.
                sprTrading_Sheet1.Cells(28, clm).Value = Val(dtblstk.Rows(0).Item("CustomDuty").ToString())
                sprTrading_Sheet1.Cells(29, clm).Value = Val(dtblstk.Rows(0).Item("CounterVailingDuty").ToString())
                sprTrading_Sheet1.Cells(30, clm).Value = Val(dtblstk.Rows(0).Item("SpecialAdditionalDuty").ToString())

                sprTrading_Sheet1.Cells(31, clm).Value = Val(dtblstk.Rows(0).Item("UnionExciseDutyOnPurchase").ToString())
                sprTrading_Sheet1.Cells(32, clm).Value = Val(dtblstk.Rows(0).Item("ServiceTaxOnPurchase").ToString())
                sprTrading_Sheet1.Cells(33, clm).Value = Val(dtblstk.Rows(0).Item("VATOnPurchase").ToString())
                sprTrading_Sheet1.Cells(34, clm).Value = Val(dtblstk.Rows(0).Item("CGSTOnPurchase").ToString())
                sprTrading_Sheet1.Cells(35, clm).Value = Val(dtblstk.Rows(0).Item("SGSTOnPurchase").ToString())
                sprTrading_Sheet1.Cells(36, clm).Value = Val(dtblstk.Rows(0).Item("IGSTOnPurchase").ToString())
                sprTrading_Sheet1.Cells(37, clm).Value = Val(dtblstk.Rows(0).Item("UGSTOnPurchase").ToString())
                sprTrading_Sheet1.Cells(38, clm).Value = Val(dtblstk.Rows(0).Item("AnyOtherTaxPaid").ToString())

                ' Intraday turnover and income go to rows 42 and 43, after the purchase-tax block.
                ' Rows 39 to 41 are left untouched.
                sprTrading_Sheet1.Cells(42, clm).Value = Val(dtblstk.Rows(0).Item("IntraDayTurnover").ToString())
                sprTrading_Sheet1.Cells(43, clm).Value = Val(dtblstk.Rows(0).Item("IntraDayIncome").ToString())

                ' The profit-and-loss sheet begins with other income in rows 2 to 12. Rent is
                ' placed first, although it appears later in the query.
                sprPLAccount_Sheet1.Cells(2, clm).Value = Val(dtblstk.Rows(0).Item("Rent").ToString())
                sprPLAccount_Sheet1.Cells(3, clm).Value = Val(dtblstk.Rows(0).Item("CommissionOthIncome").ToString())
                sprPLAccount_Sheet1.Cells(4, clm).Value = Val(dtblstk.Rows(0).Item("Dividend").ToString())
                sprPLAccount_Sheet1.Cells(5, clm).Value = Val(dtblstk.Rows(0).Item("Interest").ToString())
                sprPLAccount_Sheet1.Cells(6, clm).Value = Val(dtblstk.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString())
                sprPLAccount_Sheet1.Cells(7, clm).Value = Val(dtblstk.Rows(0).Item("ProfitOnSaleOnInvest").ToString())
                sprPLAccount_Sheet1.Cells(8, clm).Value = Val(dtblstk.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString())
                sprPLAccount_Sheet1.Cells(9, clm).Value = Val(dtblstk.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString())
                sprPLAccount_Sheet1.Cells(10, clm).Value = Val(dtblstk.Rows(0).Item("Inv_FMV").ToString())
                sprPLAccount_Sheet1.Cells(11, clm).Value = Val(dtblstk.Rows(0).Item("AgricultureIncome").ToString())
                sprPLAccount_Sheet1.Cells(12, clm).Value = Val(dtblstk.Rows(0).Item("AnyOtherIncome").ToString())
                ' The details lookup runs whenever the summed AnyOtherIncome is non-NULL,
                ' including 0. It uses the Tag of row 12, column 5.
                If dtblstk.Rows(0).Item("AnyOtherIncome").ToString() <> "" Then
                    FillBSPLDetails("Any other income-PL Account", "FinPLCompany", sprPLAccount_Sheet1.Cells(12, 5).Tag, "")
                End If

                ' Expense rows start at 15. Gaps such as rows 21, 32, 35, 40 and 47 are left
                ' unwritten.
                sprPLAccount_Sheet1.Cells(15, clm).Value = Val(dtblstk.Rows(0).Item("Freight").ToString())
                sprPLAccount_Sheet1.Cells(16, clm).Value = Val(dtblstk.Rows(0).Item("Consumption").ToString())
                sprPLAccount_Sheet1.Cells(17, clm).Value = Val(dtblstk.Rows(0).Item("PowerAndFuel").ToString())
                sprPLAccount_Sheet1.Cells(18, clm).Value = Val(dtblstk.Rows(0).Item("Rents").ToString())
                sprPLAccount_Sheet1.Cells(19, clm).Value = Val(dtblstk.Rows(0).Item("RepairsToBuilding").ToString())
                sprPLAccount_Sheet1.Cells(20, clm).Value = Val(dtblstk.Rows(0).Item("RepairsToMachinery").ToString())
                sprPLAccount_Sheet1.Cells(22, clm).Value = Val(dtblstk.Rows(0).Item("SalaryAndWages").ToString())
                sprPLAccount_Sheet1.Cells(23, clm).Value = Val(dtblstk.Rows(0).Item("Bonus").ToString())
                sprPLAccount_Sheet1.Cells(24, clm).Value = Val(dtblstk.Rows(0).Item("Reimbursement").ToString())
                sprPLAccount_Sheet1.Cells(25, clm).Value = Val(dtblstk.Rows(0).Item("LeaveEncashment").ToString())
                sprPLAccount_Sheet1.Cells(26, clm).Value = Val(dtblstk.Rows(0).Item("LeaveTravelBenefit").ToString())

                ' Employee benefit contributions occupy rows 27 to 31, directly after the salary,
                ' bonus and leave rows.
                sprPLAccount_Sheet1.Cells(27, clm).Value = Val(dtblstk.Rows(0).Item("ContributionToSuperAnnuation").ToString())
                sprPLAccount_Sheet1.Cells(28, clm).Value = Val(dtblstk.Rows(0).Item("ContributionToRecgPF").ToString())
                sprPLAccount_Sheet1.Cells(29, clm).Value = Val(dtblstk.Rows(0).Item("ContributionToGradutyFund").ToString())
                sprPLAccount_Sheet1.Cells(30, clm).Value = Val(dtblstk.Rows(0).Item("ContributionToOtherFund").ToString())
                sprPLAccount_Sheet1.Cells(31, clm).Value = Val(dtblstk.Rows(0).Item("AnyOtherBenefit").ToString())

                ' The FBTPaid amount goes to row 34, and row 33 of the same column holds a text
                ' flag.
                sprPLAccount_Sheet1.Cells(34, clm).Value = Val(dtblstk.Rows(0).Item("FBTPaid").ToString())
                ' A non-zero amount marks row 33 as "Yes". A zero or NULL amount leaves row 33 as
                ' it was, so an earlier "Yes" is not cleared.
                If Val(dtblstk.Rows(0).Item("FBTPaid").ToString()) <> 0 Then
                    sprPLAccount_Sheet1.Cells(33, clm).Text = "Yes"
                End If
                ' Insurance rows run 36 to 39, followed by the work and promotion expense block
                ' from row 41.
                sprPLAccount_Sheet1.Cells(36, clm).Value = Val(dtblstk.Rows(0).Item("MedicalInsurance").ToString())
                sprPLAccount_Sheet1.Cells(37, clm).Value = Val(dtblstk.Rows(0).Item("LIP").ToString())
                sprPLAccount_Sheet1.Cells(38, clm).Value = Val(dtblstk.Rows(0).Item("KeyMansInsurance").ToString())
                sprPLAccount_Sheet1.Cells(39, clm).Value = Val(dtblstk.Rows(0).Item("OtherInsurance").ToString())

                sprPLAccount_Sheet1.Cells(41, clm).Value = Val(dtblstk.Rows(0).Item("WorkExpences").ToString())
                sprPLAccount_Sheet1.Cells(42, clm).Value = Val(dtblstk.Rows(0).Item("Entertainment").ToString())
                sprPLAccount_Sheet1.Cells(43, clm).Value = Val(dtblstk.Rows(0).Item("Hospitality").ToString())
                sprPLAccount_Sheet1.Cells(44, clm).Value = Val(dtblstk.Rows(0).Item("Conference").ToString())
                sprPLAccount_Sheet1.Cells(45, clm).Value = Val(dtblstk.Rows(0).Item("SalesAndPromotion").ToString())
                sprPLAccount_Sheet1.Cells(46, clm).Value = Val(dtblstk.Rows(0).Item("Advertisement").ToString())

                ' Commission, royalty and professional fees each have a non-resident or other
                ' split. They land in row pairs 48–49, 52–53 and 56–57.
                sprPLAccount_Sheet1.Cells(48, clm).Value = Val(dtblstk.Rows(0).Item("Commission").ToString())
                sprPLAccount_Sheet1.Cells(49, clm).Value = Val(dtblstk.Rows(0).Item("CommissionOthers").ToString())

                sprPLAccount_Sheet1.Cells(52, clm).Value = Val(dtblstk.Rows(0).Item("RoyaltyNonResident").ToString())
                sprPLAccount_Sheet1.Cells(53, clm).Value = Val(dtblstk.Rows(0).Item("RoyaltyOthers").ToString())

                sprPLAccount_Sheet1.Cells(56, clm).Value = Val(dtblstk.Rows(0).Item("ProfessionalNonResident").ToString())
                sprPLAccount_Sheet1.Cells(57, clm).Value = Val(dtblstk.Rows(0).Item("ProfessionalOthers").ToString())

                sprPLAccount_Sheet1.Cells(59, clm).Value = Val(dtblstk.Rows(0).Item("HotelBoarding").ToString())
                sprPLAccount_Sheet1.Cells(60, clm).Value = Val(dtblstk.Rows(0).Item("TravelingExpences").ToString())
                sprPLAccount_Sheet1.Cells(61, clm).Value = Val(dtblstk.Rows(0).Item("TravelingExpencesInclude").ToString())
                sprPLAccount_Sheet1.Cells(62, clm).Value = Val(dtblstk.Rows(0).Item("ConveyanceExpences").ToString())
                sprPLAccount_Sheet1.Cells(63, clm).Value = Val(dtblstk.Rows(0).Item("TelephoneExpences").ToString())
                sprPLAccount_Sheet1.Cells(64, clm).Value = Val(dtblstk.Rows(0).Item("GuestHouseExpences").ToString())
                sprPLAccount_Sheet1.Cells(65, clm).Value = Val(dtblstk.Rows(0).Item("ClubExpences").ToString())
                sprPLAccount_Sheet1.Cells(66, clm).Value = Val(dtblstk.Rows(0).Item("FestivalCelebrationExpences").ToString())
                sprPLAccount_Sheet1.Cells(67, clm).Value = Val(dtblstk.Rows(0).Item("ScholarShip").ToString())
                sprPLAccount_Sheet1.Cells(68, clm).Value = Val(dtblstk.Rows(0).Item("Gift").ToString())
                sprPLAccount_Sheet1.Cells(69, clm).Value = Val(dtblstk.Rows(0).Item("Donation").ToString())

                ' Taxes paid fill rows 71 to 79, with the GST components in 75 to 78 between cess
                ' and the catch-all rate row.
                sprPLAccount_Sheet1.Cells(71, clm).Value = Val(dtblstk.Rows(0).Item("UnionExciseDutyTaxPaid").ToString())
                sprPLAccount_Sheet1.Cells(72, clm).Value = Val(dtblstk.Rows(0).Item("ServiceTaxPaid").ToString())
                sprPLAccount_Sheet1.Cells(73, clm).Value = Val(dtblstk.Rows(0).Item("VATPaid").ToString())
                sprPLAccount_Sheet1.Cells(74, clm).Value = Val(dtblstk.Rows(0).Item("CessPaid").ToString())
                sprPLAccount_Sheet1.Cells(75, clm).Value = Val(dtblstk.Rows(0).Item("CGSTPaid").ToString())
                sprPLAccount_Sheet1.Cells(76, clm).Value = Val(dtblstk.Rows(0).Item("SGSTPaid").ToString())
                sprPLAccount_Sheet1.Cells(77, clm).Value = Val(dtblstk.Rows(0).Item("IGSTPaid").ToString())
                sprPLAccount_Sheet1.Cells(78, clm).Value = Val(dtblstk.Rows(0).Item("UGSTPaid").ToString())
                sprPLAccount_Sheet1.Cells(79, clm).Value = Val(dtblstk.Rows(0).Item("AnyOtherRatePaid").ToString())

                sprPLAccount_Sheet1.Cells(81, clm).Value = Val(dtblstk.Rows(0).Item("AuditFee").ToString())
                sprPLAccount_Sheet1.Cells(82, clm).Value = Val(dtblstk.Rows(0).Item("OtherExpences").ToString())
                ' The same empty-text rule applies to other expenses. A details lookup runs for
                ' row 82's Tag whenever the total is non-NULL.
                If dtblstk.Rows(0).Item("OtherExpences").ToString() <> "" Then
                    FillBSPLDetails("Other Expences-PL Account", "FinPLCompany", sprPLAccount_Sheet1.Cells(82, 5).Tag, "")
                End If

                sprPLAccount_Sheet1.Cells(83, clm).Value = Val(dtblstk.Rows(0).Item("BadDebts").ToString())
                ' Bad debts get the same treatment as other expenses, keyed to the Tag of row 83,
                ' column 5.
                If dtblstk.Rows(0).Item("BadDebts").ToString() <> "" Then
                    FillBSPLDetails("Bad debts-PL Account", "FinPLCompany", sprPLAccount_Sheet1.Cells(83, 5).Tag, "")
                End If

                sprPLAccount_Sheet1.Cells(84, clm).Value = Val(dtblstk.Rows(0).Item("BadDebtsMoreThanLakh").ToString())
                ' The test reads back the cell just written, so it is true only when Val of the
                ' summed BadDebtsMoreThanLakh is non-zero. A NULL total gives 0 and skips the
                ' copy.
                If Val(sprPLAccount_Sheet1.Cells(84, clm).Value) <> 0 Then
                    ' Selects the stored print rows tagged PLBaddbts for this assessee. The AY
                    ' column is matched against strFY, while the rows built below record strAY.
                    strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY & "' and Description='PLBaddbts'"
                    dt1 = New DataTable
                    dt1 = GetTable(strsql)

                    ' Each matching row is appended to dtPL_OthBadD. Nothing here clears that
                    ' table first, so calling this method again adds the rows again. With no
                    ' matching rows, the loop body never runs.
                    For intM = 0 To dt1.Rows.Count - 1
                        dtrow = dtPL_OthBadD.NewRow
                        dtrow("AssesseeNo") = intAssesseeNo
                        dtrow("AY") = strAY
                        ' Description takes the Tag of row 84, column 5, tying each copied row to
                        ' the bad-debts-over-limit line.
                        dtrow("Description") = sprPLAccount_Sheet1.Cells(84, 5).Tag
                        ' Columns are remapped rather than copied one-to-one. Source Col1 stays
                        ' Col1, source Col3 to Col10 shift down into Col2 to Col9, and source Col2
                        ' moves to the last slot, Col10.
                        dtrow("Col1") = dt1.Rows(intM).Item("Col1").ToString()
                        dtrow("Col2") = dt1.Rows(intM).Item("Col3").ToString()
                        dtrow("Col3") = dt1.Rows(intM).Item("Col4").ToString()
                        dtrow("Col4") = dt1.Rows(intM).Item("Col5").ToString()
                        dtrow("Col5") = dt1.Rows(intM).Item("Col6").ToString()
                        dtrow("Col6") = dt1.Rows(intM).Item("Col7").ToString()
                        ' Only this column passes through EncodeState before storing. Every other
                        ' column is copied as plain text.
                        dtrow("Col7") = EncodeState(dt1.Rows(intM).Item("Col8").ToString())
                        dtrow("Col8") = dt1.Rows(intM).Item("Col9").ToString()
                        dtrow("Col9") = dt1.Rows(intM).Item("Col10").ToString()
                        dtrow("Col10") = dt1.Rows(intM).Item("Col2").ToString()
                        ' Every copied row is labelled ITR-6 regardless of its source row.
                        dtrow("ITRType") = "ITR-6"
                        dtPL_OthBadD.Rows.Add(dtrow)
                    Next
                End If

                ' Bad debts under the limit go to row 85 with no detail copy, unlike row 84.
                sprPLAccount_Sheet1.Cells(85, clm).Value = Val(dtblstk.Rows(0).Item("BadDebtsLessThanLakh").ToString())

                ' Provisions fill rows 87 and 88, and interest goes to rows 91 and 92.
                sprPLAccount_Sheet1.Cells(87, clm).Value = Val(dtblstk.Rows(0).Item("ProvisionForBadDebts").ToString())
                sprPLAccount_Sheet1.Cells(88, clm).Value = Val(dtblstk.Rows(0).Item("OtherProvision").ToString())

                sprPLAccount_Sheet1.Cells(91, clm).Value = Val(dtblstk.Rows(0).Item("InterestAmount").ToString())
                sprPLAccount_Sheet1.Cells(92, clm).Value = Val(dtblstk.Rows(0).Item("InterestOthers").ToString())

                sprPLAccount_Sheet1.Cells(94, clm).Value = Val(dtblstk.Rows(0).Item("DepreciationAmount").ToString())

                sprPLAccount_Sheet1.Cells(96, clm).Value = Val(dtblstk.Rows(0).Item("ProvisionForCurrentTax").ToString())
                sprPLAccount_Sheet1.Cells(97, clm).Value = Val(dtblstk.Rows(0).Item("ProfitForDeferredTax").ToString())

                ' The appropriation section follows: brought-forward balance in row 99, then
                ' reserve transfer, proposed dividend, dividend taxes and other appropriations in
                ' rows 102 to 106.
                sprPLAccount_Sheet1.Cells(99, clm).Value = Val(dtblstk.Rows(0).Item("BalanceBFFromPreviousYear").ToString())

                sprPLAccount_Sheet1.Cells(102, clm).Value = Val(dtblstk.Rows(0).Item("TransferToReserveSurplus").ToString())

                sprPLAccount_Sheet1.Cells(103, clm).Value = Val(dtblstk.Rows(0).Item("Proposeddividend").ToString())

                sprPLAccount_Sheet1.Cells(104, clm).Value = Val(dtblstk.Rows(0).Item("taxondividend").ToString())
                sprPLAccount_Sheet1.Cells(105, clm).Value = Val(dtblstk.Rows(0).Item("taxondividendearlyyrs").ToString())
                sprPLAccount_Sheet1.Cells(106, clm).Value = Val(dtblstk.Rows(0).Item("AnyOtherApp").ToString())

                ' Only the regular-books gross receipt and gross profit are placed, in rows 111
                ' and 112. The summed RegularBookExpenses and RegularBookNetProfit are fetched by
                ' the query but not written anywhere.
                sprPLAccount_Sheet1.Cells(111, clm).Value = Val(dtblstk.Rows(0).Item("RegularBookGrossReceipt").ToString())
                sprPLAccount_Sheet1.Cells(112, clm).Value = Val(dtblstk.Rows(0).Item("RegularBookGrossProfit").ToString())
            End If

        End If
        ' Runs on every path. When the first check found rows, dtblstk by now refers to the
        ' aggregate table rather than the check's table.
        dtblstk.Dispose()

        ' The Change handlers are called directly with Nothing for sender and event arguments, so
        ' they must not depend on either. They run after all cells are filled, in the same order
        ' the sheets were filled, even when no data was found.
        sprManuAc_Change(Nothing, Nothing)
        sprTrading_Change(Nothing, Nothing)
        sprPLAccount_Change(Nothing, Nothing)
    End Sub
End Class
