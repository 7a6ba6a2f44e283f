' Loads the profit-and-loss figures for the current assessee and financial year from the
' FinPLCompany table into column 5 of the PL Account spreadsheet on this form. FillPLAccount first
' checks that at least one matching row exists. It then asks the database for the sum of every
' column across the matching rows and writes each sum into a fixed row of the grid, putting 0
' where the sum is NULL. Four items (other operating revenue, any other income, other expenses and
' bad debts) also call FillBSPLDetails to fill their own detail sheets. The method reads the
' shared intAssesseeNo, strFY and strsql, runs queries through GetTable, and calls
' sprPLAccount_Change once after all values are written; any runtime error is logged through
' ClsError and ends the fill early.
Imports MySql.Data.MySqlClient

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads intAssesseeNo and strFY, which must already hold the selected assessee and year. When
    ''' no FinPLCompany row matches them, nothing in the grid or the detail sheets changes and the
    ''' change handler is not called.
    ''' </summary>
    Private Sub FillPLAccount()
        ' Unstructured error handling: any failure jumps to L1, whether from a query, a column
        ' lookup whose name matches no alias in the result, or a cell write. Cells written before
        ' the failure keep their new text, and later cells keep whatever they held before.
        On Error GoTo L1
        ' Grid column that receives every value below. Row indexes are hard-coded for each item,
        ' so changing this value moves the whole block of figures to another column without
        ' touching the row layout.
        Dim index2 As Integer = 5
        ' The empty table made here is replaced by the GetTable result on the next assignment; k
        ' is reused for both queries.
        Dim k As New DataTable
        ' Existence probe whose result is used only for its row count. The year text goes inside
        ' quotes, so it is passed through MySqlHelper.EscapeString. The assessee number is placed
        ' unquoted, as a numeric literal.
        strsql = "SELECT * FROM FinPLCompany where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & MySqlHelper.EscapeString(strFY.ToString()) & "'"
        k = GetTable(strsql)
        Dim i As Integer
        ' This guard matters because the aggregate query below has no GROUP BY, so it returns one
        ' row even when nothing matches, with every column NULL. Without the check, an assessee
        ' with no data would get zeros in every row, and the change handler would run anyway.
        If k.Rows.Count > 0 Then

            ' Each column is summed across all rows for the same assessee and year, so duplicate
            ' rows add together: two rows with Rent 1000 and 500 show 1500. A column that is NULL
            ' in every matching row sums to NULL, which the code below turns into 0. Each
            ' k.Rows(i)("...") lookup must match an alias here exactly, or it raises an error and
            ' the handler ends the fill.
            strsql = "SELECT SUM(GrossReceiptSales) AS GrossReceiptSales, SUM(GrossReceiptService) AS GrossReceiptService, SUM(GrossReceiptRevenue) AS GrossReceiptRevenue, SUM(GrossReceiptInterest) AS GrossReceiptInterest,SUM(GrossReceiptFinancial) AS GrossReceiptFinancial, SUM(UnionExciseDuties) AS UnionExciseDuties, SUM(ServiceTax) AS ServiceTax, SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty,SUM(Interest) AS Interest, SUM(Dividend) AS Dividend, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome, SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation,SUM(AgricultureIncome) AS AgricultureIncome, SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStock) AS ClosingStock, SUM(ClosingStockWorkInProgress)  AS ClosingStockWorkInProgress,SUM(ClosingStockFinishedGood) AS ClosingStockFinishedGood, SUM(OpeningStock) AS OpeningStock, SUM(OpeningStockWorkInProgress) AS OpeningStockWorkInProgress,SUM(OpeningStockFinishedGood) AS OpeningStockFinishedGood, SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty,SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase, SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase,SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption, SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding,SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages, SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement,SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF)AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit, SUM(FBTPaid) AS FBTPaid,SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences,SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality, SUM(Conference) AS Conference, SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement,SUM(Commission) AS Commission, SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyNonResident) AS RoyaltyNonResident, SUM(RoyaltyOthers) AS RoyaltyOthers, SUM(ProfessionalNonResident)  AS ProfessionalNonResident,SUM(ProfessionalOthers) AS ProfessionalOthers, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences) AS TravelingExpences, SUM(TravelingExpencesInclude)  AS TravelingExpencesInclude,SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences, SUM(GuestHouseExpences) AS GuestHouseExpences,SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences, SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation) AS Donation,SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid, SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid) AS AnyOtherRatePaid,SUM(AuditFee) AS AuditFee, SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BadDebtsMoreThanLakh) AS BadDebtsMoreThanLakh, SUM(BadDebtsLessThanLakh) AS BadDebtsLessThanLakh,SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision, SUM(InterestAmount) AS InterestAmount, SUM(InterestOthers) AS InterestOthers,SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear,SUM(TransferToReserveSurplus) AS TransferToReserveSurplus, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend,SUM(taxondividendearlyyrs) AS taxondividendearlyyrs, SUM(RegularBookGrossReceipt) AS RegularBookGrossReceipt, SUM(RegularBookGrossProfit) AS RegularBookGrossProfit, SUM(RegularBookExpenses) AS RegularBookExpenses, SUM(RegularBookNetProfit) AS RegularBookNetProfit FROM FinPLCompany Where AssesseeNo=" & intAssesseeNo.ToString() & " AND FY='" & MySqlHelper.EscapeString(strFY.ToString()) & "'"
            ' Overwrites the existence-probe table; from here on, k holds only the single
            ' aggregate row.
            k = GetTable(strsql)
            If k.Rows.Count > 0 Then
                ' Because the aggregate query returns exactly one row, this loop body runs once.
                ' If it ever returned more rows, each one would overwrite the same cells, and the
                ' last row would win.
                For i = 0 To k.Rows.Count - 1
                    'PL Account
                    sprPLAccount_Sheet1.Cells(2, index2).Text = IIf(IsDBNull(k.Rows(i)("GrossReceiptSales")), 0, k.Rows(i)("GrossReceiptSales").ToString)
                    ' Every item follows this pattern: IIf yields 0 for a DBNull sum and the sum's
                    ' text otherwise. IIf evaluates both branches, and that does no harm here
                    ' because ToString on DBNull gives an empty string instead of failing. The
                    ' numeric 0 becomes the cell text "0".
                    sprPLAccount_Sheet1.Cells(3, index2).Text = IIf(IsDBNull(k.Rows(i)("GrossReceiptService")), 0, k.Rows(i)("GrossReceiptService").ToString)
                    ' DBNull.ToString gives "", so the detail sheet is filled whenever the sum is
                    ' not NULL, even when it is 0. A sum of 0 gives "0", which is not "", so
                    ' sprPLDetails1_Sheet1 is filled. An all-NULL column is skipped. The detail
                    ' fill runs before the grid cell for row 4 is written.
                    If k.Rows(i)("GrossReceiptRevenue").ToString <> "" Then FillBSPLDetails("Other operating revenues-PL Account", sprPLDetails1_Sheet1)
                    sprPLAccount_Sheet1.Cells(4, index2).Text = IIf(IsDBNull(k.Rows(i)("GrossReceiptRevenue")), 0, k.Rows(i)("GrossReceiptRevenue").ToString)
                    sprPLAccount_Sheet1.Cells(5, index2).Text = IIf(IsDBNull(k.Rows(i)("GrossReceiptInterest")), 0, k.Rows(i)("GrossReceiptInterest").ToString)
                    sprPLAccount_Sheet1.Cells(6, index2).Text = IIf(IsDBNull(k.Rows(i)("GrossReceiptFinancial")), 0, k.Rows(i)("GrossReceiptFinancial").ToString)

                    ' Rows 7 and 8 are skipped. Here and at every other gap in the row numbers,
                    ' this method leaves the cells unchanged; only the rows listed are
                    ' overwritten.
                    sprPLAccount_Sheet1.Cells(9, index2).Text = IIf(IsDBNull(k.Rows(i)("UnionExciseDuties")), 0, k.Rows(i)("UnionExciseDuties").ToString)
                    sprPLAccount_Sheet1.Cells(10, index2).Text = IIf(IsDBNull(k.Rows(i)("ServiceTax")), 0, k.Rows(i)("ServiceTax").ToString)
                    sprPLAccount_Sheet1.Cells(11, index2).Text = IIf(IsDBNull(k.Rows(i)("VAT")), 0, k.Rows(i)("VAT").ToString)
                    sprPLAccount_Sheet1.Cells(12, index2).Text = IIf(IsDBNull(k.Rows(i)("AnyOtherDuty")), 0, k.Rows(i)("AnyOtherDuty").ToString)

                    ' Rows 13 to 15 are not written, so whatever text they hold stays as it was.
                    sprPLAccount_Sheet1.Cells(16, index2).Text = IIf(IsDBNull(k.Rows(i)("Interest")), 0, k.Rows(i)("Interest").ToString)
                    sprPLAccount_Sheet1.Cells(17, index2).Text = IIf(IsDBNull(k.Rows(i)("Dividend")), 0, k.Rows(i)("Dividend").ToString)
                    sprPLAccount_Sheet1.Cells(18, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfitOnSaleOfFixedAsset")), 0, k.Rows(i)("ProfitOnSaleOfFixedAsset").ToString)
                    sprPLAccount_Sheet1.Cells(19, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfitOnSaleOnInvest")), 0, k.Rows(i)("ProfitOnSaleOnInvest").ToString)
                    sprPLAccount_Sheet1.Cells(20, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfitOnSaleOfOtherInvestment")), 0, k.Rows(i)("ProfitOnSaleOfOtherInvestment").ToString)
                    sprPLAccount_Sheet1.Cells(21, index2).Text = IIf(IsDBNull(k.Rows(i)("Rent")), 0, k.Rows(i)("Rent").ToString)
                    sprPLAccount_Sheet1.Cells(22, index2).Text = IIf(IsDBNull(k.Rows(i)("CommissionOthIncome")), 0, k.Rows(i)("CommissionOthIncome").ToString)
                    sprPLAccount_Sheet1.Cells(23, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfitOnCurrencyFluctuation")), 0, k.Rows(i)("ProfitOnCurrencyFluctuation").ToString)
                    sprPLAccount_Sheet1.Cells(24, index2).Text = IIf(IsDBNull(k.Rows(i)("AgricultureIncome")), 0, k.Rows(i)("AgricultureIncome").ToString)

                    ' Same non-NULL rule as for row 4, this time pairing the any-other-income
                    ' details with sprPLDetails2_Sheet1 before row 25 is written.
                    If k.Rows(i)("AnyOtherIncome").ToString <> "" Then FillBSPLDetails("Any other income-PL Account", sprPLDetails2_Sheet1)
                    sprPLAccount_Sheet1.Cells(25, index2).Text = IIf(IsDBNull(k.Rows(i)("AnyOtherIncome")), 0, k.Rows(i)("AnyOtherIncome").ToString)

                    ' The closing stock items take rows 28 to 30, and the opening stock items take
                    ' rows 34 to 36. Rows 31 to 33 and 37 are not written.
                    sprPLAccount_Sheet1.Cells(28, index2).Text = IIf(IsDBNull(k.Rows(i)("ClosingStock")), 0, k.Rows(i)("ClosingStock").ToString)
                    sprPLAccount_Sheet1.Cells(29, index2).Text = IIf(IsDBNull(k.Rows(i)("ClosingStockWorkInProgress")), 0, k.Rows(i)("ClosingStockWorkInProgress").ToString)
                    sprPLAccount_Sheet1.Cells(30, index2).Text = IIf(IsDBNull(k.Rows(i)("ClosingStockFinishedGood")), 0, k.Rows(i)("ClosingStockFinishedGood").ToString)

                    sprPLAccount_Sheet1.Cells(34, index2).Text = IIf(IsDBNull(k.Rows(i)("OpeningStock")), 0, k.Rows(i)("OpeningStock").ToString)
                    sprPLAccount_Sheet1.Cells(35, index2).Text = IIf(IsDBNull(k.Rows(i)("OpeningStockWorkInProgress")), 0, k.Rows(i)("OpeningStockWorkInProgress").ToString)
                    sprPLAccount_Sheet1.Cells(36, index2).Text = IIf(IsDBNull(k.Rows(i)("OpeningStockFinishedGood")), 0, k.Rows(i)("OpeningStockFinishedGood").ToString)

                    sprPLAccount_Sheet1.Cells(38, index2).Text = IIf(IsDBNull(k.Rows(i)("Purchases")), 0, k.Rows(i)("Purchases").ToString)

                    ' Rows 40 to 46 hold the duties and taxes on purchases. Row 39 above and row
                    ' 47 below are not written.
                    sprPLAccount_Sheet1.Cells(40, index2).Text = IIf(IsDBNull(k.Rows(i)("CustomDuty")), 0, k.Rows(i)("CustomDuty").ToString)
                    sprPLAccount_Sheet1.Cells(41, index2).Text = IIf(IsDBNull(k.Rows(i)("CounterVailingDuty")), 0, k.Rows(i)("CounterVailingDuty").ToString)
                    sprPLAccount_Sheet1.Cells(42, index2).Text = IIf(IsDBNull(k.Rows(i)("SpecialAdditionalDuty")), 0, k.Rows(i)("SpecialAdditionalDuty").ToString)
                    sprPLAccount_Sheet1.Cells(43, index2).Text = IIf(IsDBNull(k.Rows(i)("UnionExciseDutyOnPurchase")), 0, k.Rows(i)("UnionExciseDutyOnPurchase").ToString)
                    sprPLAccount_Sheet1.Cells(44, index2).Text = IIf(IsDBNull(k.Rows(i)("ServiceTaxOnPurchase")), 0, k.Rows(i)("ServiceTaxOnPurchase").ToString)
                    sprPLAccount_Sheet1.Cells(45, index2).Text = IIf(IsDBNull(k.Rows(i)("VATOnPurchase")), 0, k.Rows(i)("VATOnPurchase").ToString)
                    sprPLAccount_Sheet1.Cells(46, index2).Text = IIf(IsDBNull(k.Rows(i)("AnyOtherTaxPaid")), 0, k.Rows(i)("AnyOtherTaxPaid").ToString)

                    sprPLAccount_Sheet1.Cells(48, index2).Text = IIf(IsDBNull(k.Rows(i)("Freight")), 0, k.Rows(i)("Freight").ToString)
                    sprPLAccount_Sheet1.Cells(49, index2).Text = IIf(IsDBNull(k.Rows(i)("Consumption")), 0, k.Rows(i)("Consumption").ToString)
                    sprPLAccount_Sheet1.Cells(50, index2).Text = IIf(IsDBNull(k.Rows(i)("PowerAndFuel")), 0, k.Rows(i)("PowerAndFuel").ToString)
                    sprPLAccount_Sheet1.Cells(51, index2).Text = IIf(IsDBNull(k.Rows(i)("Rents")), 0, k.Rows(i)("Rents").ToString)
                    sprPLAccount_Sheet1.Cells(52, index2).Text = IIf(IsDBNull(k.Rows(i)("RepairsToBuilding")), 0, k.Rows(i)("RepairsToBuilding").ToString)
                    sprPLAccount_Sheet1.Cells(53, index2).Text = IIf(IsDBNull(k.Rows(i)("RepairsToMachinery")), 0, k.Rows(i)("RepairsToMachinery").ToString)

                    ' Rows 55 to 64 run without gaps, one per employee-related sum, in the same
                    ' order as the aliases in the query.
                    sprPLAccount_Sheet1.Cells(55, index2).Text = IIf(IsDBNull(k.Rows(i)("SalaryAndWages")), 0, k.Rows(i)("SalaryAndWages").ToString)
                    sprPLAccount_Sheet1.Cells(56, index2).Text = IIf(IsDBNull(k.Rows(i)("Bonus")), 0, k.Rows(i)("Bonus").ToString)
                    sprPLAccount_Sheet1.Cells(57, index2).Text = IIf(IsDBNull(k.Rows(i)("Reimbursement")), 0, k.Rows(i)("Reimbursement").ToString)
                    sprPLAccount_Sheet1.Cells(58, index2).Text = IIf(IsDBNull(k.Rows(i)("LeaveEncashment")), 0, k.Rows(i)("LeaveEncashment").ToString)
                    sprPLAccount_Sheet1.Cells(59, index2).Text = IIf(IsDBNull(k.Rows(i)("LeaveTravelBenefit")), 0, k.Rows(i)("LeaveTravelBenefit").ToString)
                    sprPLAccount_Sheet1.Cells(60, index2).Text = IIf(IsDBNull(k.Rows(i)("ContributionToSuperAnnuation")), 0, k.Rows(i)("ContributionToSuperAnnuation").ToString)
                    sprPLAccount_Sheet1.Cells(61, index2).Text = IIf(IsDBNull(k.Rows(i)("ContributionToRecgPF")), 0, k.Rows(i)("ContributionToRecgPF").ToString)
                    sprPLAccount_Sheet1.Cells(62, index2).Text = IIf(IsDBNull(k.Rows(i)("ContributionToGradutyFund")), 0, k.Rows(i)("ContributionToGradutyFund").ToString)
                    sprPLAccount_Sheet1.Cells(63, index2).Text = IIf(IsDBNull(k.Rows(i)("ContributionToOtherFund")), 0, k.Rows(i)("ContributionToOtherFund").ToString)
                    sprPLAccount_Sheet1.Cells(64, index2).Text = IIf(IsDBNull(k.Rows(i)("AnyOtherBenefit")), 0, k.Rows(i)("AnyOtherBenefit").ToString)

                    sprPLAccount_Sheet1.Cells(67, index2).Text = IIf(IsDBNull(k.Rows(i)("FBTPaid")), 0, k.Rows(i)("FBTPaid").ToString)
                    ' Val reads the leading numeric part of the text just written to row 67. A
                    ' positive amount marks row 66 as "Yes": "2500" gives 2500, so the cell reads
                    ' "Yes". Zero, a negative amount, or text that does not start with a number
                    ' leaves row 66 as it was, because nothing here writes any other answer.
                    If Val(sprPLAccount_Sheet1.Cells(67, index2).Value) > 0 Then sprPLAccount_Sheet1.Cells(66, index2).Text = "Yes"

                    ' Rows 69 to 72 hold the insurance sums. Row 68 is not written.
                    sprPLAccount_Sheet1.Cells(69, index2).Text = IIf(IsDBNull(k.Rows(i)("MedicalInsurance")), 0, k.Rows(i)("MedicalInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(70, index2).Text = IIf(IsDBNull(k.Rows(i)("LIP")), 0, k.Rows(i)("LIP").ToString)
                    sprPLAccount_Sheet1.Cells(71, index2).Text = IIf(IsDBNull(k.Rows(i)("KeyMansInsurance")), 0, k.Rows(i)("KeyMansInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(72, index2).Text = IIf(IsDBNull(k.Rows(i)("OtherInsurance")), 0, k.Rows(i)("OtherInsurance").ToString)

                    sprPLAccount_Sheet1.Cells(74, index2).Text = IIf(IsDBNull(k.Rows(i)("WorkExpences")), 0, k.Rows(i)("WorkExpences").ToString)
                    sprPLAccount_Sheet1.Cells(75, index2).Text = IIf(IsDBNull(k.Rows(i)("Entertainment")), 0, k.Rows(i)("Entertainment").ToString)
                    sprPLAccount_Sheet1.Cells(76, index2).Text = IIf(IsDBNull(k.Rows(i)("Hospitality")), 0, k.Rows(i)("Hospitality").ToString)
                    sprPLAccount_Sheet1.Cells(77, index2).Text = IIf(IsDBNull(k.Rows(i)("Conference")), 0, k.Rows(i)("Conference").ToString)
                    sprPLAccount_Sheet1.Cells(78, index2).Text = IIf(IsDBNull(k.Rows(i)("SalesAndPromotion")), 0, k.Rows(i)("SalesAndPromotion").ToString)
                    sprPLAccount_Sheet1.Cells(79, index2).Text = IIf(IsDBNull(k.Rows(i)("Advertisement")), 0, k.Rows(i)("Advertisement").ToString)

                    ' Commission items take rows 81 and 82, royalty items rows 85 and 86, and
                    ' professional items rows 89 and 90. Rows 83, 84, 87, 88 and 91 are not
                    ' written.
                    sprPLAccount_Sheet1.Cells(81, index2).Text = IIf(IsDBNull(k.Rows(i)("Commission")), 0, k.Rows(i)("Commission").ToString)
                    sprPLAccount_Sheet1.Cells(82, index2).Text = IIf(IsDBNull(k.Rows(i)("CommissionOthers")), 0, k.Rows(i)("CommissionOthers").ToString)
                    sprPLAccount_Sheet1.Cells(85, index2).Text = IIf(IsDBNull(k.Rows(i)("RoyaltyNonResident")), 0, k.Rows(i)("RoyaltyNonResident").ToString)
                    sprPLAccount_Sheet1.Cells(86, index2).Text = IIf(IsDBNull(k.Rows(i)("RoyaltyOthers")), 0, k.Rows(i)("RoyaltyOthers").ToString)
                    sprPLAccount_Sheet1.Cells(89, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfessionalNonResident")), 0, k.Rows(i)("ProfessionalNonResident").ToString)
                    sprPLAccount_Sheet1.Cells(90, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfessionalOthers")), 0, k.Rows(i)("ProfessionalOthers").ToString)

                    sprPLAccount_Sheet1.Cells(92, index2).Text = IIf(IsDBNull(k.Rows(i)("HotelBoarding")), 0, k.Rows(i)("HotelBoarding").ToString)
                    sprPLAccount_Sheet1.Cells(93, index2).Text = IIf(IsDBNull(k.Rows(i)("TravelingExpences")), 0, k.Rows(i)("TravelingExpences").ToString)
                    sprPLAccount_Sheet1.Cells(94, index2).Text = IIf(IsDBNull(k.Rows(i)("TravelingExpencesInclude")), 0, k.Rows(i)("TravelingExpencesInclude").ToString)
                    sprPLAccount_Sheet1.Cells(95, index2).Text = IIf(IsDBNull(k.Rows(i)("ConveyanceExpences")), 0, k.Rows(i)("ConveyanceExpences").ToString)
                    sprPLAccount_Sheet1.Cells(96, index2).Text = IIf(IsDBNull(k.Rows(i)("TelephoneExpences")), 0, k.Rows(i)("TelephoneExpences").ToString)
                    sprPLAccount_Sheet1.Cells(97, index2).Text = IIf(IsDBNull(k.Rows(i)("GuestHouseExpences")), 0, k.Rows(i)("GuestHouseExpences").ToString)
                    sprPLAccount_Sheet1.Cells(98, index2).Text = IIf(IsDBNull(k.Rows(i)("ClubExpences")), 0, k.Rows(i)("ClubExpences").ToString)
                    sprPLAccount_Sheet1.Cells(99, index2).Text = IIf(IsDBNull(k.Rows(i)("FestivalCelebrationExpences")), 0, k.Rows(i)("FestivalCelebrationExpences").ToString)

                    ' Rows 100 to 102 follow row 99 with no gap, unlike the spacing between the
                    ' earlier groups. Row 103 is skipped before the taxes-paid block at rows 104
                    ' to 108.
                    sprPLAccount_Sheet1.Cells(100, index2).Text = IIf(IsDBNull(k.Rows(i)("ScholarShip")), 0, k.Rows(i)("ScholarShip").ToString)
                    sprPLAccount_Sheet1.Cells(101, index2).Text = IIf(IsDBNull(k.Rows(i)("Gift")), 0, k.Rows(i)("Gift").ToString)
                    sprPLAccount_Sheet1.Cells(102, index2).Text = IIf(IsDBNull(k.Rows(i)("Donation")), 0, k.Rows(i)("Donation").ToString)
                    sprPLAccount_Sheet1.Cells(104, index2).Text = IIf(IsDBNull(k.Rows(i)("UnionExciseDutyTaxPaid")), 0, k.Rows(i)("UnionExciseDutyTaxPaid").ToString)
                    sprPLAccount_Sheet1.Cells(105, index2).Text = IIf(IsDBNull(k.Rows(i)("ServiceTaxPaid")), 0, k.Rows(i)("ServiceTaxPaid").ToString)
                    sprPLAccount_Sheet1.Cells(106, index2).Text = IIf(IsDBNull(k.Rows(i)("VATPaid")), 0, k.Rows(i)("VATPaid").ToString)
                    sprPLAccount_Sheet1.Cells(107, index2).Text = IIf(IsDBNull(k.Rows(i)("CessPaid")), 0, k.Rows(i)("CessPaid").ToString)
                    sprPLAccount_Sheet1.Cells(108, index2).Text = IIf(IsDBNull(k.Rows(i)("AnyOtherRatePaid")), 0, k.Rows(i)("AnyOtherRatePaid").ToString)
                    ' Row 109 is not written. The audit fee goes to row 110, directly above the
                    ' other-expenses row.
                    sprPLAccount_Sheet1.Cells(110, index2).Text = IIf(IsDBNull(k.Rows(i)("AuditFee")), 0, k.Rows(i)("AuditFee").ToString)
                    ' Same non-NULL rule: the detail sheets sprPLDetails3_Sheet1 and
                    ' sprPLDetails4_Sheet1 are filled only when their sums are not NULL. Each
                    ' detail fill runs before its own grid row is written.
                    If k.Rows(i)("OtherExpences").ToString <> "" Then FillBSPLDetails("Other Expences-PL Account", sprPLDetails3_Sheet1)
                    sprPLAccount_Sheet1.Cells(111, index2).Text = IIf(IsDBNull(k.Rows(i)("OtherExpences")), 0, k.Rows(i)("OtherExpences").ToString)
                    If k.Rows(i)("BadDebts").ToString <> "" Then FillBSPLDetails("Bad debts-PL Account", sprPLDetails4_Sheet1)
                    sprPLAccount_Sheet1.Cells(112, index2).Text = IIf(IsDBNull(k.Rows(i)("BadDebts")), 0, k.Rows(i)("BadDebts").ToString)
                    sprPLAccount_Sheet1.Cells(113, index2).Text = IIf(IsDBNull(k.Rows(i)("BadDebtsMoreThanLakh")), 0, k.Rows(i)("BadDebtsMoreThanLakh").ToString)
                    sprPLAccount_Sheet1.Cells(114, index2).Text = IIf(IsDBNull(k.Rows(i)("BadDebtsLessThanLakh")), 0, k.Rows(i)("BadDebtsLessThanLakh").ToString)
                    ' Rows 115, 118, 119, 122, 124, 127, 129 and 130 in this block are not
                    ' written. Each write below puts one sum into its own fixed row.
                    sprPLAccount_Sheet1.Cells(116, index2).Text = IIf(IsDBNull(k.Rows(i)("ProvisionForBadDebts")), 0, k.Rows(i)("ProvisionForBadDebts").ToString)
                    sprPLAccount_Sheet1.Cells(117, index2).Text = IIf(IsDBNull(k.Rows(i)("OtherProvision")), 0, k.Rows(i)("OtherProvision").ToString)
                    sprPLAccount_Sheet1.Cells(120, index2).Text = IIf(IsDBNull(k.Rows(i)("InterestAmount")), 0, k.Rows(i)("InterestAmount").ToString)
                    sprPLAccount_Sheet1.Cells(121, index2).Text = IIf(IsDBNull(k.Rows(i)("InterestOthers")), 0, k.Rows(i)("InterestOthers").ToString)
                    sprPLAccount_Sheet1.Cells(123, index2).Text = IIf(IsDBNull(k.Rows(i)("DepreciationAmount")), 0, k.Rows(i)("DepreciationAmount").ToString)
                    sprPLAccount_Sheet1.Cells(125, index2).Text = IIf(IsDBNull(k.Rows(i)("ProvisionForCurrentTax")), 0, k.Rows(i)("ProvisionForCurrentTax").ToString)
                    sprPLAccount_Sheet1.Cells(126, index2).Text = IIf(IsDBNull(k.Rows(i)("ProfitForDeferredTax")), 0, k.Rows(i)("ProfitForDeferredTax").ToString)
                    ' The year-end items go to rows 128 and 131 to 134. Rows 135 to 137 are not
                    ' written before the closing group.
                    sprPLAccount_Sheet1.Cells(128, index2).Text = IIf(IsDBNull(k.Rows(i)("BalanceBFFromPreviousYear")), 0, k.Rows(i)("BalanceBFFromPreviousYear").ToString)
                    sprPLAccount_Sheet1.Cells(131, index2).Text = IIf(IsDBNull(k.Rows(i)("TransferToReserveSurplus")), 0, k.Rows(i)("TransferToReserveSurplus").ToString)
                    sprPLAccount_Sheet1.Cells(132, index2).Text = IIf(IsDBNull(k.Rows(i)("Proposeddividend")), 0, k.Rows(i)("Proposeddividend").ToString)
                    sprPLAccount_Sheet1.Cells(133, index2).Text = IIf(IsDBNull(k.Rows(i)("taxondividend")), 0, k.Rows(i)("taxondividend").ToString)
                    sprPLAccount_Sheet1.Cells(134, index2).Text = IIf(IsDBNull(k.Rows(i)("taxondividendearlyyrs")), 0, k.Rows(i)("taxondividendearlyyrs").ToString)

                    ' Rows 138 to 141 take the four RegularBook sums. They are the last cells
                    ' written, so a failure here leaves every earlier row already filled.
                    sprPLAccount_Sheet1.Cells(138, index2).Text = IIf(IsDBNull(k.Rows(i)("RegularBookGrossReceipt")), 0, k.Rows(i)("RegularBookGrossReceipt").ToString)
                    sprPLAccount_Sheet1.Cells(139, index2).Text = IIf(IsDBNull(k.Rows(i)("RegularBookGrossProfit")), 0, k.Rows(i)("RegularBookGrossProfit").ToString)
                    sprPLAccount_Sheet1.Cells(140, index2).Text = IIf(IsDBNull(k.Rows(i)("RegularBookExpenses")), 0, k.Rows(i)("RegularBookExpenses").ToString)
                    sprPLAccount_Sheet1.Cells(141, index2).Text = IIf(IsDBNull(k.Rows(i)("RegularBookNetProfit")), 0, k.Rows(i)("RegularBookNetProfit").ToString)

                Next
            End If
            ' Runs once, after the loop, and only when data exists, so the handler sees the
            ' complete set of new values instead of reacting to each cell. It receives Nothing as
            ' both sender and event arguments, so any code in it that uses those must accept
            ' Nothing.
            sprPLAccount_Change(Nothing, Nothing)
        End If
' Shared exit point. A normal run falls through to Exit Sub, and the error path resumes here after
' logging.
L0:
        Exit Sub
L1:
        ' The context text names the form and the method, so the logged entry can be traced to
        ' this fill. ReportErrors is then called. Resume L0 clears the error state and leaves the
        ' method without retrying the step that failed.
        ClsError.LogError("frmITR6 - FillPLAccount")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
