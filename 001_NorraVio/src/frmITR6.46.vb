' Loads profit-and-loss figures for the current assessee and financial year from the FinPLCompany
' table into the PL spreadsheet on the ITR form. A first query confirms that a row exists for that
' assessee and year. A second query sums every amount column across all matching rows, and each
' sum is written as text into a fixed row of one column. For four items it also calls
' FillBSPLDetails to fill a matching detail sheet. When the grid is filled, the PL sheet's change
' handler is called once directly. The method depends on form-level state set elsewhere: the
' strsql field, intAssesseeNo, strFY and the GetTable helper.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
#Region "FillPLAccount"
    ''' <summary>
    ''' Call it only after intAssesseeNo and strFY hold the assessee and year to show. It reads the
    ''' database and writes sprPLAccount_Sheet1 and, for some items, sprPLDetails1 to sprPLDetails4.
    ''' It returns nothing; its whole effect is on those sheets.
    ''' </summary>
    Private Sub FillPLAccount()
        ' Every figure from the query goes into column 5 of sprPLAccount_Sheet1. Only the row
        ' index changes from one assignment to the next, so moving the values to another column
        ' means changing only this value.
        Dim intCol As Integer = 5
        ' The assessee number is joined into the SQL as a bare number. The year is joined as a
        ' quoted literal with each single quote doubled, so a year text containing an apostrophe
        ' cannot end the literal early. The shared strsql field is overwritten here and again
        ' below.
        strsql = "SELECT FY FROM FinPLCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim dtCheckFY As DataTable = GetTable(strsql)
        ' When no FinPLCompany row exists for this assessee and year, the method returns at once.
        ' No cell is touched and sprPLAccount_Change is not called, so the sheet keeps whatever it
        ' showed before.
        If dtCheckFY.Rows.Count <= 0 Then Exit Sub
        Dim dtTable As DataTable
        ' Each column is wrapped in SUM with an alias equal to its own name, so the single result
        ' row can be read below by the original column names. If several FinPLCompany rows share
        ' the same AssesseeNo and FY, their amounts are added together. A column that is NULL in
        ' every matching row sums to NULL.
        strsql = "SELECT SUM(GrossReceiptSales) AS GrossReceiptSales, SUM(GrossReceiptService) AS GrossReceiptService, SUM(GrossReceiptRevenue) AS GrossReceiptRevenue, SUM(GrossReceiptInterest) AS GrossReceiptInterest," &
            "SUM(GrossReceiptFinancial) AS GrossReceiptFinancial, SUM(UnionExciseDuties) AS UnionExciseDuties, SUM(ServiceTax) AS ServiceTax, SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty," &
            "SUM(Interest) AS Interest, SUM(Dividend) AS Dividend, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest," &
            "SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome, SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation," &
            "SUM(AgricultureIncome) AS AgricultureIncome, SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStock) AS ClosingStock, SUM(ClosingStockWorkInProgress)  AS ClosingStockWorkInProgress," &
            "SUM(ClosingStockFinishedGood) AS ClosingStockFinishedGood, SUM(OpeningStock) AS OpeningStock, SUM(OpeningStockWorkInProgress) AS OpeningStockWorkInProgress," &
            "SUM(OpeningStockFinishedGood) AS OpeningStockFinishedGood, SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty," &
            "SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase, SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase," &
            "SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption, SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding," &
            "SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages, SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement," &
            "SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF)AS ContributionToRecgPF," &
            "SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit, SUM(FBTPaid) AS FBTPaid," &
            "SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences," &
            "SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality, SUM(Conference) AS Conference, SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement," &
            "SUM(Commission) AS Commission, SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyNonResident) AS RoyaltyNonResident, SUM(RoyaltyOthers) AS RoyaltyOthers, SUM(ProfessionalNonResident)  AS ProfessionalNonResident," &
            "SUM(ProfessionalOthers) AS ProfessionalOthers, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences) AS TravelingExpences, SUM(TravelingExpencesInclude)  AS TravelingExpencesInclude," &
            "SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences, SUM(GuestHouseExpences) AS GuestHouseExpences," &
            "SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences, SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation) AS Donation," &
            "SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid, SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid) AS AnyOtherRatePaid," &
            "SUM(AuditFee) AS AuditFee, SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BadDebtsMoreThanLakh) AS BadDebtsMoreThanLakh, SUM(BadDebtsLessThanLakh) AS BadDebtsLessThanLakh," &
            "SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision, SUM(InterestAmount) AS InterestAmount, SUM(InterestOthers) AS InterestOthers," &
            "SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear," &
            "SUM(TransferToReserveSurplus) AS TransferToReserveSurplus, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend," &
            "SUM(CGST) AS CGST,SUM(SGST) AS SGST,SUM(IGST) AS IGST,SUM(UGST) AS UGST,SUM(CGSTOnPurchase) AS CGSTOnPurchase,SUM(SGSTOnPurchase) AS SGSTOnPurchase,SUM(IGSTOnPurchase) AS IGSTOnPurchase,SUM(UGSTOnPurchase) AS UGSTOnPurchase,SUM(CGSTPaid) AS CGSTPaid,SUM(SGSTPaid) AS SGSTPaid,SUM(IGSTPaid) AS IGSTPaid,SUM(UGSTPaid) AS UGSTPaid,SUM(taxondividendearlyyrs) AS taxondividendearlyyrs, sum(AnyOtherApp) as AnyOtherApp, SUM(RegularBookGrossReceipt) AS RegularBookGrossReceipt, SUM(RegularBookGrossProfit) AS RegularBookGrossProfit, SUM(RegularBookExpenses) AS RegularBookExpenses, SUM(RegularBookNetProfit) AS RegularBookNetProfit" &
            " FROM FinPLCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' An aggregate query with no GROUP BY yields exactly one row. The check on the previous
        ' line has already shown that at least one source row matches.
        dtTable = GetTable(strsql)
        ' The guard protects the Rows(0) reads that follow. Cells in column 5 that no assignment
        ' below targets are left as they were, so the sheet's other rows are never cleared by this
        ' method.
        If dtTable.Rows.Count > 0 Then
            'SECOND REPORTING
            sprPLAccount_Sheet1.Cells(2, intCol).Text = Val(dtTable.Rows(0).Item("GrossReceiptSales").ToString)
            sprPLAccount_Sheet1.Cells(3, intCol).Text = Val(dtTable.Rows(0).Item("GrossReceiptService").ToString)
            ' The detail fill runs only when the summed value is not NULL. A sum of zero becomes
            ' the text "0", which is not empty, so the detail sheet is still filled for zero
            ' totals. The label passed here, the target sheet sprPLDetails1_Sheet1 and the source
            ' table name go together and must stay paired.
            If dtTable.Rows(0).Item("GrossReceiptRevenue").ToString <> "" Then FillBSPLDetails("Other operating revenues-PL Account", sprPLDetails1_Sheet1, "FinPLCompany")
            sprPLAccount_Sheet1.Cells(4, intCol).Text = Val(dtTable.Rows(0).Item("GrossReceiptRevenue").ToString)
            sprPLAccount_Sheet1.Cells(5, intCol).Text = Val(dtTable.Rows(0).Item("GrossReceiptInterest").ToString)
            sprPLAccount_Sheet1.Cells(6, intCol).Text = Val(dtTable.Rows(0).Item("GrossReceiptFinancial").ToString)
            ' Rows 9 to 16 take the duty and tax totals in the order union excise, service tax,
            ' VAT, CGST, SGST, IGST, UGST and then any other duty. Rows 7 and 8 are skipped, so no
            ' value is written to them.
            sprPLAccount_Sheet1.Cells(9, intCol).Text = Val(dtTable.Rows(0).Item("UnionExciseDuties").ToString)
            sprPLAccount_Sheet1.Cells(10, intCol).Text = Val(dtTable.Rows(0).Item("ServiceTax").ToString)
            sprPLAccount_Sheet1.Cells(11, intCol).Text = Val(dtTable.Rows(0).Item("VAT").ToString)
            sprPLAccount_Sheet1.Cells(12, intCol).Text = Val(dtTable.Rows(0).Item("CGST").ToString)
            sprPLAccount_Sheet1.Cells(13, intCol).Text = Val(dtTable.Rows(0).Item("SGST").ToString)
            sprPLAccount_Sheet1.Cells(14, intCol).Text = Val(dtTable.Rows(0).Item("IGST").ToString)
            sprPLAccount_Sheet1.Cells(15, intCol).Text = Val(dtTable.Rows(0).Item("UGST").ToString)
            sprPLAccount_Sheet1.Cells(16, intCol).Text = Val(dtTable.Rows(0).Item("AnyOtherDuty").ToString)
            'NEXT REPORTING
            sprPLAccount_Sheet1.Cells(20, intCol).Text = Val(dtTable.Rows(0).Item("Interest").ToString)
            sprPLAccount_Sheet1.Cells(21, intCol).Text = Val(dtTable.Rows(0).Item("Dividend").ToString)
            sprPLAccount_Sheet1.Cells(22, intCol).Text = Val(dtTable.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString)
            sprPLAccount_Sheet1.Cells(23, intCol).Text = Val(dtTable.Rows(0).Item("ProfitOnSaleOnInvest").ToString)
            sprPLAccount_Sheet1.Cells(24, intCol).Text = Val(dtTable.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLAccount_Sheet1.Cells(25, intCol).Text = Val(dtTable.Rows(0).Item("Rent").ToString)
            sprPLAccount_Sheet1.Cells(26, intCol).Text = Val(dtTable.Rows(0).Item("CommissionOthIncome").ToString)
            sprPLAccount_Sheet1.Cells(27, intCol).Text = Val(dtTable.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString)
            sprPLAccount_Sheet1.Cells(28, intCol).Text = Val(dtTable.Rows(0).Item("AgricultureIncome").ToString)
            ' This works like the other-operating-revenues case above. A non-NULL AnyOtherIncome
            ' sum makes FillBSPLDetails fill sprPLDetails2_Sheet1 under the "Any other income-PL
            ' Account" label before the total is written to row 29.
            If dtTable.Rows(0).Item("AnyOtherIncome").ToString <> "" Then FillBSPLDetails("Any other income-PL Account", sprPLDetails2_Sheet1, "FinPLCompany")
            sprPLAccount_Sheet1.Cells(29, intCol).Text = Val(dtTable.Rows(0).Item("AnyOtherIncome").ToString)
            'NEXT REPORTING
            sprPLAccount_Sheet1.Cells(32, intCol).Text = Val(dtTable.Rows(0).Item("ClosingStock").ToString)
            sprPLAccount_Sheet1.Cells(33, intCol).Text = Val(dtTable.Rows(0).Item("ClosingStockWorkInProgress").ToString)
            sprPLAccount_Sheet1.Cells(34, intCol).Text = Val(dtTable.Rows(0).Item("ClosingStockFinishedGood").ToString)
            sprPLAccount_Sheet1.Cells(38, intCol).Text = Val(dtTable.Rows(0).Item("OpeningStock").ToString)
            sprPLAccount_Sheet1.Cells(39, intCol).Text = Val(dtTable.Rows(0).Item("OpeningStockWorkInProgress").ToString)
            sprPLAccount_Sheet1.Cells(40, intCol).Text = Val(dtTable.Rows(0).Item("OpeningStockFinishedGood").ToString)
            ' Purchases goes to row 42. The duties and taxes on purchases then run from row 44
            ' (custom duty) to row 54 (any other tax paid), with the four GST-on-purchase columns
            ' in rows 50 to 53.
            sprPLAccount_Sheet1.Cells(42, intCol).Text = Val(dtTable.Rows(0).Item("Purchases").ToString)
            sprPLAccount_Sheet1.Cells(44, intCol).Text = Val(dtTable.Rows(0).Item("CustomDuty").ToString)
            sprPLAccount_Sheet1.Cells(45, intCol).Text = Val(dtTable.Rows(0).Item("CounterVailingDuty").ToString)
            sprPLAccount_Sheet1.Cells(46, intCol).Text = Val(dtTable.Rows(0).Item("SpecialAdditionalDuty").ToString)
            sprPLAccount_Sheet1.Cells(47, intCol).Text = Val(dtTable.Rows(0).Item("UnionExciseDutyOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(48, intCol).Text = Val(dtTable.Rows(0).Item("ServiceTaxOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(49, intCol).Text = Val(dtTable.Rows(0).Item("VATOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(50, intCol).Text = Val(dtTable.Rows(0).Item("CGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(51, intCol).Text = Val(dtTable.Rows(0).Item("SGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(52, intCol).Text = Val(dtTable.Rows(0).Item("IGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(53, intCol).Text = Val(dtTable.Rows(0).Item("UGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(54, intCol).Text = Val(dtTable.Rows(0).Item("AnyOtherTaxPaid").ToString)
            'NEXT REPORTING
            sprPLAccount_Sheet1.Cells(56, intCol).Text = Val(dtTable.Rows(0).Item("Freight").ToString)
            sprPLAccount_Sheet1.Cells(57, intCol).Text = Val(dtTable.Rows(0).Item("Consumption").ToString)
            sprPLAccount_Sheet1.Cells(58, intCol).Text = Val(dtTable.Rows(0).Item("PowerAndFuel").ToString)
            sprPLAccount_Sheet1.Cells(59, intCol).Text = Val(dtTable.Rows(0).Item("Rents").ToString)
            sprPLAccount_Sheet1.Cells(60, intCol).Text = Val(dtTable.Rows(0).Item("RepairsToBuilding").ToString)
            sprPLAccount_Sheet1.Cells(61, intCol).Text = Val(dtTable.Rows(0).Item("RepairsToMachinery").ToString)
            '''''FOR PART 3: EXPENSES''''''''''''
            sprPLAccount_Sheet1.Cells(63, intCol).Text = Val(dtTable.Rows(0).Item("SalaryAndWages").ToString)
            sprPLAccount_Sheet1.Cells(64, intCol).Text = Val(dtTable.Rows(0).Item("Bonus").ToString)
            sprPLAccount_Sheet1.Cells(65, intCol).Text = Val(dtTable.Rows(0).Item("Reimbursement").ToString)
            sprPLAccount_Sheet1.Cells(66, intCol).Text = Val(dtTable.Rows(0).Item("LeaveEncashment").ToString)
            sprPLAccount_Sheet1.Cells(67, intCol).Text = Val(dtTable.Rows(0).Item("LeaveTravelBenefit").ToString)
            sprPLAccount_Sheet1.Cells(68, intCol).Text = Val(dtTable.Rows(0).Item("ContributionToSuperAnnuation").ToString)
            sprPLAccount_Sheet1.Cells(69, intCol).Text = Val(dtTable.Rows(0).Item("ContributionToRecgPF").ToString)
            sprPLAccount_Sheet1.Cells(70, intCol).Text = Val(dtTable.Rows(0).Item("ContributionToGradutyFund").ToString)
            sprPLAccount_Sheet1.Cells(71, intCol).Text = Val(dtTable.Rows(0).Item("ContributionToOtherFund").ToString)
            sprPLAccount_Sheet1.Cells(72, intCol).Text = Val(dtTable.Rows(0).Item("AnyOtherBenefit").ToString)
            ' FBTPaid is written to row 75 first, because the next line reads that cell back to
            ' set the yes/no flag in row 74.
            sprPLAccount_Sheet1.Cells(75, intCol).Text = Val(dtTable.Rows(0).Item("FBTPaid").ToString)
            ' Row 74 is derived, not loaded. It reads "Yes" only when the FBT amount just written
            ' is greater than zero, and "No" otherwise. For example, an FBTPaid sum of 2500 gives
            ' "Yes", while a NULL sum (written as 0) or a negative sum gives "No". The flag
            ' follows the text stored in row 75 rather than the raw database value.
            If Val(sprPLAccount_Sheet1.Cells(75, intCol).Value) > 0 Then sprPLAccount_Sheet1.Cells(74, intCol).Text = "Yes" Else sprPLAccount_Sheet1.Cells(74, intCol).Text = "No"
            sprPLAccount_Sheet1.Cells(77, intCol).Text = Val(dtTable.Rows(0).Item("MedicalInsurance").ToString)
            sprPLAccount_Sheet1.Cells(78, intCol).Text = Val(dtTable.Rows(0).Item("LIP").ToString)
            sprPLAccount_Sheet1.Cells(79, intCol).Text = Val(dtTable.Rows(0).Item("KeyMansInsurance").ToString)
            sprPLAccount_Sheet1.Cells(80, intCol).Text = Val(dtTable.Rows(0).Item("OtherInsurance").ToString)
            sprPLAccount_Sheet1.Cells(82, intCol).Text = Val(dtTable.Rows(0).Item("WorkExpences").ToString)
            sprPLAccount_Sheet1.Cells(83, intCol).Text = Val(dtTable.Rows(0).Item("Entertainment").ToString)
            sprPLAccount_Sheet1.Cells(84, intCol).Text = Val(dtTable.Rows(0).Item("Hospitality").ToString)
            sprPLAccount_Sheet1.Cells(85, intCol).Text = Val(dtTable.Rows(0).Item("Conference").ToString)
            sprPLAccount_Sheet1.Cells(86, intCol).Text = Val(dtTable.Rows(0).Item("SalesAndPromotion").ToString)
            sprPLAccount_Sheet1.Cells(87, intCol).Text = Val(dtTable.Rows(0).Item("Advertisement").ToString)
            ' Commission, royalty and professional fees each take pairs of rows with gaps between
            ' them (89 and 90, 93 and 94, 97 and 98). Rows 91, 92, 95 and 96 are not written.
            sprPLAccount_Sheet1.Cells(89, intCol).Text = Val(dtTable.Rows(0).Item("Commission").ToString)
            sprPLAccount_Sheet1.Cells(90, intCol).Text = Val(dtTable.Rows(0).Item("CommissionOthers").ToString)
            sprPLAccount_Sheet1.Cells(93, intCol).Text = Val(dtTable.Rows(0).Item("RoyaltyNonResident").ToString)
            sprPLAccount_Sheet1.Cells(94, intCol).Text = Val(dtTable.Rows(0).Item("RoyaltyOthers").ToString)
            sprPLAccount_Sheet1.Cells(97, intCol).Text = Val(dtTable.Rows(0).Item("ProfessionalNonResident").ToString)
            sprPLAccount_Sheet1.Cells(98, intCol).Text = Val(dtTable.Rows(0).Item("ProfessionalOthers").ToString)
            sprPLAccount_Sheet1.Cells(100, intCol).Text = Val(dtTable.Rows(0).Item("HotelBoarding").ToString)
            sprPLAccount_Sheet1.Cells(101, intCol).Text = Val(dtTable.Rows(0).Item("TravelingExpences").ToString)
            sprPLAccount_Sheet1.Cells(102, intCol).Text = Val(dtTable.Rows(0).Item("TravelingExpencesInclude").ToString)
            sprPLAccount_Sheet1.Cells(103, intCol).Text = Val(dtTable.Rows(0).Item("ConveyanceExpences").ToString)
            sprPLAccount_Sheet1.Cells(104, intCol).Text = Val(dtTable.Rows(0).Item("TelephoneExpences").ToString)
            sprPLAccount_Sheet1.Cells(105, intCol).Text = Val(dtTable.Rows(0).Item("GuestHouseExpences").ToString)
            sprPLAccount_Sheet1.Cells(106, intCol).Text = Val(dtTable.Rows(0).Item("ClubExpences").ToString)
            sprPLAccount_Sheet1.Cells(107, intCol).Text = Val(dtTable.Rows(0).Item("FestivalCelebrationExpences").ToString)
            sprPLAccount_Sheet1.Cells(108, intCol).Text = Val(dtTable.Rows(0).Item("ScholarShip").ToString)
            sprPLAccount_Sheet1.Cells(109, intCol).Text = Val(dtTable.Rows(0).Item("Gift").ToString)
            sprPLAccount_Sheet1.Cells(110, intCol).Text = Val(dtTable.Rows(0).Item("Donation").ToString)
            ' The rates-and-taxes-paid block runs from row 112 to row 120. The four GST-paid
            ' columns fill rows 116 to 119, and AnyOtherRatePaid goes to row 120.
            sprPLAccount_Sheet1.Cells(112, intCol).Text = Val(dtTable.Rows(0).Item("UnionExciseDutyTaxPaid").ToString)
            sprPLAccount_Sheet1.Cells(113, intCol).Text = Val(dtTable.Rows(0).Item("ServiceTaxPaid").ToString)
            sprPLAccount_Sheet1.Cells(114, intCol).Text = Val(dtTable.Rows(0).Item("VATPaid").ToString)
            sprPLAccount_Sheet1.Cells(115, intCol).Text = Val(dtTable.Rows(0).Item("CessPaid").ToString)
            sprPLAccount_Sheet1.Cells(116, intCol).Text = Val(dtTable.Rows(0).Item("CGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(117, intCol).Text = Val(dtTable.Rows(0).Item("SGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(118, intCol).Text = Val(dtTable.Rows(0).Item("IGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(119, intCol).Text = Val(dtTable.Rows(0).Item("UGSTPaid").ToString)

            sprPLAccount_Sheet1.Cells(120, intCol).Text = Val(dtTable.Rows(0).Item("AnyOtherRatePaid").ToString)
            sprPLAccount_Sheet1.Cells(122, intCol).Text = Val(dtTable.Rows(0).Item("AuditFee").ToString)
            ' A non-NULL OtherExpences sum fills sprPLDetails3_Sheet1 with the "Other Expences-PL
            ' Account" items before the total is written to row 123. The label's spelling is
            ' passed exactly as written, so it must match whatever FillBSPLDetails compares it
            ' against.
            If dtTable.Rows(0).Item("OtherExpences").ToString <> "" Then FillBSPLDetails("Other Expences-PL Account", sprPLDetails3_Sheet1, "FinPLCompany")
            sprPLAccount_Sheet1.Cells(123, intCol).Text = Val(dtTable.Rows(0).Item("OtherExpences").ToString)
            ' A non-NULL BadDebts sum fills sprPLDetails4_Sheet1. The total goes to row 124, and
            ' its two split columns follow in rows 125 and 126.
            If dtTable.Rows(0).Item("BadDebts").ToString <> "" Then FillBSPLDetails("Bad debts-PL Account", sprPLDetails4_Sheet1, "FinPLCompany")
            sprPLAccount_Sheet1.Cells(124, intCol).Text = Val(dtTable.Rows(0).Item("BadDebts").ToString)
            sprPLAccount_Sheet1.Cells(125, intCol).Text = Val(dtTable.Rows(0).Item("BadDebtsMoreThanLakh").ToString)
            sprPLAccount_Sheet1.Cells(126, intCol).Text = Val(dtTable.Rows(0).Item("BadDebtsLessThanLakh").ToString)
            sprPLAccount_Sheet1.Cells(128, intCol).Text = Val(dtTable.Rows(0).Item("ProvisionForBadDebts").ToString)
            sprPLAccount_Sheet1.Cells(129, intCol).Text = Val(dtTable.Rows(0).Item("OtherProvision").ToString)
            ' Interest, depreciation and the two tax provisions are spread over rows 132 to 138,
            ' with rows 134 and 136 left unwritten.
            sprPLAccount_Sheet1.Cells(132, intCol).Text = Val(dtTable.Rows(0).Item("InterestAmount").ToString)
            sprPLAccount_Sheet1.Cells(133, intCol).Text = Val(dtTable.Rows(0).Item("InterestOthers").ToString)
            sprPLAccount_Sheet1.Cells(135, intCol).Text = Val(dtTable.Rows(0).Item("DepreciationAmount").ToString)
            sprPLAccount_Sheet1.Cells(137, intCol).Text = Val(dtTable.Rows(0).Item("ProvisionForCurrentTax").ToString)
            sprPLAccount_Sheet1.Cells(138, intCol).Text = Val(dtTable.Rows(0).Item("ProfitForDeferredTax").ToString)
            ' The appropriation items follow. The balance brought forward goes to row 140, and
            ' transfers, proposed dividend, the two dividend-tax columns and any other
            ' appropriation fill rows 143 to 147.
            sprPLAccount_Sheet1.Cells(140, intCol).Text = Val(dtTable.Rows(0).Item("BalanceBFFromPreviousYear").ToString)
            sprPLAccount_Sheet1.Cells(143, intCol).Text = Val(dtTable.Rows(0).Item("TransferToReserveSurplus").ToString)
            sprPLAccount_Sheet1.Cells(144, intCol).Text = Val(dtTable.Rows(0).Item("Proposeddividend").ToString)
            sprPLAccount_Sheet1.Cells(145, intCol).Text = Val(dtTable.Rows(0).Item("taxondividend").ToString)
            sprPLAccount_Sheet1.Cells(146, intCol).Text = Val(dtTable.Rows(0).Item("taxondividendearlyyrs").ToString)
            sprPLAccount_Sheet1.Cells(147, intCol).Text = Val(dtTable.Rows(0).Item("AnyOtherApp").ToString)
            ' Regular-book figures go to rows 151 to 153. They are the last cells this method
            ' writes in column 5.
            sprPLAccount_Sheet1.Cells(151, intCol).Text = Val(dtTable.Rows(0).Item("RegularBookGrossReceipt").ToString)
            sprPLAccount_Sheet1.Cells(152, intCol).Text = Val(dtTable.Rows(0).Item("RegularBookGrossProfit").ToString)
            sprPLAccount_Sheet1.Cells(153, intCol).Text = Val(dtTable.Rows(0).Item("RegularBookExpenses").ToString)
        End If
        ' The sheet's change handler is invoked directly once, after every cell is set. It runs
        ' whenever the year check passed, even if the aggregate row were missing. Because it
        ' receives Nothing for both sender and event arguments, that handler must not rely on
        ' either parameter when called from here.
        sprPLAccount_Change(Nothing, Nothing)
    End Sub
#End Region

End Class
