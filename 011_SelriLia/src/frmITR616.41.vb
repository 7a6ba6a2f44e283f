' Loads one assessee's profit-and-loss figures for the current financial year from FinPLCompany
' into the sprPLAccount_Sheet1 grid. The shared values intAssesseeNo and strFY select the data,
' and strsql carries each query to GetTable. A first query checks that any matching rows exist.
' Only then does a second query add every amount column up into a single row, and each total goes
' into a fixed row of column 5, with a null total shown as 0. Four of the items also fill a
' matching detail sheet through FillBSPLDetails, and the grid's change handler then runs once; any
' runtime error is logged and reported before the method exits.
Partial Public Class frmITR616
    Inherits Form


    ''' <summary>
    ''' Reads the totals first and writes the grid after, so it needs intAssesseeNo and strFY to be
    ''' set before it is called; strsql is overwritten by each query here, so whatever text it held
    ''' before is lost.
    ''' </summary>
    Private Sub FillPLAccount()
        ' Any runtime error anywhere below, including a failed query or a missing column name,
        ' jumps to ErrHandler. Cells written before the failure keep their new values, because
        ' nothing is rolled back.
        On Error GoTo ErrHandler
        Dim c As Integer
        Dim tmptable As DataTable
        ' All values go into grid column 5, and only the row index changes from item to item.
        ' Changing this one number moves the whole load to another column.
        c = 5
        Dim i As Integer
        ' This empty table is replaced at once by the result of GetTable, so it has no effect on
        ' the values that are read.
        tmptable = New DataTable
        ' The existence check matches on the assessee number and the financial year. Single quotes
        ' in strFY are doubled so they stay inside the SQL string literal, for example A'B becomes
        ' A''B.
        strsql = "SELECT * FROM FinPLCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
        tmptable = GetTable(strsql)
        ' If the assessee has no rows for this year, nothing is written, no detail sheet is filled
        ' and the change handler is not called. The grid keeps whatever it showed before.
        If tmptable.Rows.Count > 0 Then
            ' Every amount is a SUM over all matching rows, so several rows for the same assessee
            ' and year are added together. An aggregate query with no GROUP BY gives exactly one
            ' row. A column whose values are all NULL sums to NULL, not 0. Each alias matches its
            ' column name, and the lookups below read the values by those names.
            strsql = "SELECT SUM(GrossReceiptSales) AS GrossReceiptSales, SUM(GrossReceiptService) AS GrossReceiptService, " &
                "SUM(GrossReceiptRevenue) AS GrossReceiptRevenue, SUM(GrossReceiptInterest) AS GrossReceiptInterest," &
                "SUM(GrossReceiptFinancial) AS GrossReceiptFinancial, SUM(UnionExciseDuties) AS UnionExciseDuties, " &
                "SUM(ServiceTax) AS ServiceTax, SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty," &
                "SUM(Interest) AS Interest, SUM(Dividend) AS Dividend, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, " &
                "SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment, " &
                "SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome, SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation," &
                "SUM(AgricultureIncome) AS AgricultureIncome, SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStock) AS ClosingStock, " &
                "SUM(ClosingStockWorkInProgress)  AS ClosingStockWorkInProgress,SUM(ClosingStockFinishedGood) AS ClosingStockFinishedGood, " &
                "SUM(OpeningStock) AS OpeningStock, SUM(OpeningStockWorkInProgress) AS OpeningStockWorkInProgress," &
                "SUM(OpeningStockFinishedGood) AS OpeningStockFinishedGood, " &
                "SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, " &
                "SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty,SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase, " &
                "SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase,SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, " &
                "SUM(Freight) AS Freight, SUM(Consumption) AS Consumption, SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, " &
                "SUM(RepairsToBuilding) AS RepairsToBuilding,SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages, " &
                "SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement," &
                "SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, " &
                "SUM(ContributionToRecgPF)AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, " &
                "SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit, SUM(FBTPaid) AS FBTPaid," &
                "SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance, SUM(OtherInsurance) AS OtherInsurance, " &
                "SUM(WorkExpences) AS WorkExpences,SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality, SUM(Conference) AS Conference, " &
                "SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement,SUM(Commission) AS Commission, " &
                "SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyNonResident) AS RoyaltyNonResident, SUM(RoyaltyOthers) AS RoyaltyOthers, " &
                "SUM(ProfessionalNonResident)  AS ProfessionalNonResident,SUM(ProfessionalOthers) AS ProfessionalOthers, SUM(HotelBoarding) AS HotelBoarding, " &
                "SUM(TravelingExpences) AS TravelingExpences, SUM(TravelingExpencesInclude)  AS TravelingExpencesInclude,SUM(ConveyanceExpences) AS ConveyanceExpences, " &
                "SUM(TelephoneExpences) AS TelephoneExpences, SUM(GuestHouseExpences) AS GuestHouseExpences,SUM(ClubExpences) AS ClubExpences, " &
                "SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences, SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation) AS Donation," &
                "SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid, SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid) AS AnyOtherRatePaid," &
                "SUM(AuditFee) AS AuditFee, SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BadDebtsMoreThanLakh) AS BadDebtsMoreThanLakh, " &
                "SUM(BadDebtsLessThanLakh) AS BadDebtsLessThanLakh,SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision, " &
                "SUM(InterestAmount) AS InterestAmount, SUM(InterestOthers) AS InterestOthers," &
                "SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax, " &
                "SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear," &
                "SUM(TransferToReserveSurplus) AS TransferToReserveSurplus, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend," &
                "SUM(taxondividendearlyyrs) AS taxondividendearlyyrs, " &
                "SUM(RegularBookGrossReceipt) AS RegularBookGrossReceipt, SUM(RegularBookGrossProfit) AS RegularBookGrossProfit, " &
                "SUM(RegularBookExpenses) AS RegularBookExpenses, SUM(RegularBookNetProfit) AS RegularBookNetProfit " &
                "FROM FinPLCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString.Replace("'", "''") & "'"
            ' The second query reuses the same filter as the check above, so it adds up exactly
            ' the rows that were just found to exist.
            tmptable = GetTable(strsql)
            If tmptable.Rows.Count > 0 Then
                ' With one aggregate row the loop body runs once. If it ever ran more than once,
                ' each pass would overwrite the same cells in column 5, so only the last row would
                ' remain.
                For i = 0 To tmptable.Rows.Count - 1

                    ' Each line follows the same pattern: a NULL total becomes 0, and any other
                    ' total is written as its ToString text. For example, a GrossReceiptSales sum
                    ' of 1500 puts "1500" into row 2, column 5. IIf evaluates both branches, which
                    ' works here because ToString on a DBNull value gives an empty string instead
                    ' of failing.
                    sprPLAccount_Sheet1.Cells(2, c).Text = IIf(IsDBNull(tmptable.Rows(i)("GrossReceiptSales")), 0, tmptable.Rows(i)("GrossReceiptSales").ToString)
                    sprPLAccount_Sheet1.Cells(3, c).Text = IIf(IsDBNull(tmptable.Rows(i)("GrossReceiptService")), 0, tmptable.Rows(i)("GrossReceiptService").ToString)
                    ' DBNull gives an empty string from ToString, so this test is true only when
                    ' the revenue total is not NULL, meaning at least one row had a value. Only
                    ' then is the first detail sheet filled for this item.
                    If Not tmptable.Rows(i)("GrossReceiptRevenue").ToString = "" Then
                        ' The label passed here and sprPLDetails1_Sheet1 must belong together.
                        ' Each of the four items that have details uses its own label and its own
                        ' detail sheet.
                        FillBSPLDetails("Other operating revenues-PL Account", sprPLDetails1_Sheet1)
                    End If
                    ' This cell is written after the detail fill, so whatever FillBSPLDetails does
                    ' cannot be undone by this assignment to row 4.
                    sprPLAccount_Sheet1.Cells(4, c).Text = IIf(IsDBNull(tmptable.Rows(i)("GrossReceiptRevenue")), 0, tmptable.Rows(i)("GrossReceiptRevenue").ToString)
                    sprPLAccount_Sheet1.Cells(5, c).Text = IIf(IsDBNull(tmptable.Rows(i)("GrossReceiptInterest")), 0, tmptable.Rows(i)("GrossReceiptInterest").ToString)
                    sprPLAccount_Sheet1.Cells(6, c).Text = IIf(IsDBNull(tmptable.Rows(i)("GrossReceiptFinancial")), 0, tmptable.Rows(i)("GrossReceiptFinancial").ToString)


                    ' Rows 7 and 8 are skipped, so this method never writes to them. The duty
                    ' items continue at row 9.
                    sprPLAccount_Sheet1.Cells(9, c).Text = IIf(IsDBNull(tmptable.Rows(i)("UnionExciseDuties")), 0, tmptable.Rows(i)("UnionExciseDuties").ToString)
                    sprPLAccount_Sheet1.Cells(10, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ServiceTax")), 0, tmptable.Rows(i)("ServiceTax").ToString)
                    sprPLAccount_Sheet1.Cells(11, c).Text = IIf(IsDBNull(tmptable.Rows(i)("VAT")), 0, tmptable.Rows(i)("VAT").ToString)
                    sprPLAccount_Sheet1.Cells(12, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AnyOtherDuty")), 0, tmptable.Rows(i)("AnyOtherDuty").ToString)


                    ' The other-income block starts at row 16, and rows 13 to 15 are left as they
                    ' are. The rows used here must match the grid's layout, because each row
                    ' number is hard-coded and no column name is attached to it.
                    sprPLAccount_Sheet1.Cells(16, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Interest")), 0, tmptable.Rows(i)("Interest").ToString)
                    sprPLAccount_Sheet1.Cells(17, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Dividend")), 0, tmptable.Rows(i)("Dividend").ToString)
                    sprPLAccount_Sheet1.Cells(18, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfitOnSaleOfFixedAsset")), 0, tmptable.Rows(i)("ProfitOnSaleOfFixedAsset").ToString)
                    sprPLAccount_Sheet1.Cells(19, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfitOnSaleOnInvest")), 0, tmptable.Rows(i)("ProfitOnSaleOnInvest").ToString)
                    sprPLAccount_Sheet1.Cells(20, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfitOnSaleOfOtherInvestment")), 0, tmptable.Rows(i)("ProfitOnSaleOfOtherInvestment").ToString)
                    sprPLAccount_Sheet1.Cells(21, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Rent")), 0, tmptable.Rows(i)("Rent").ToString)
                    sprPLAccount_Sheet1.Cells(22, c).Text = IIf(IsDBNull(tmptable.Rows(i)("CommissionOthIncome")), 0, tmptable.Rows(i)("CommissionOthIncome").ToString)
                    sprPLAccount_Sheet1.Cells(23, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfitOnCurrencyFluctuation")), 0, tmptable.Rows(i)("ProfitOnCurrencyFluctuation").ToString)
                    sprPLAccount_Sheet1.Cells(24, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AgricultureIncome")), 0, tmptable.Rows(i)("AgricultureIncome").ToString)
                    ' This uses the same non-NULL test as for revenue. When it passes, the second
                    ' detail sheet is filled, before row 25 is written.
                    If Not tmptable.Rows(i)("AnyOtherIncome").ToString = "" Then
                        FillBSPLDetails("Any other income-PL Account", sprPLDetails2_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(25, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AnyOtherIncome")), 0, tmptable.Rows(i)("AnyOtherIncome").ToString)


                    ' The closing stock figures use rows 28 to 30, and the opening stock figures
                    ' below use rows 34 to 36. The rows in between are not written by this method.
                    sprPLAccount_Sheet1.Cells(28, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ClosingStock")), 0, tmptable.Rows(i)("ClosingStock").ToString)
                    sprPLAccount_Sheet1.Cells(29, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ClosingStockWorkInProgress")), 0, tmptable.Rows(i)("ClosingStockWorkInProgress").ToString)
                    sprPLAccount_Sheet1.Cells(30, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ClosingStockFinishedGood")), 0, tmptable.Rows(i)("ClosingStockFinishedGood").ToString)


                    sprPLAccount_Sheet1.Cells(34, c).Text = IIf(IsDBNull(tmptable.Rows(i)("OpeningStock")), 0, tmptable.Rows(i)("OpeningStock").ToString)
                    sprPLAccount_Sheet1.Cells(35, c).Text = IIf(IsDBNull(tmptable.Rows(i)("OpeningStockWorkInProgress")), 0, tmptable.Rows(i)("OpeningStockWorkInProgress").ToString)
                    sprPLAccount_Sheet1.Cells(36, c).Text = IIf(IsDBNull(tmptable.Rows(i)("OpeningStockFinishedGood")), 0, tmptable.Rows(i)("OpeningStockFinishedGood").ToString)

                    ' Purchases sits alone at row 38, and the duties paid on purchases follow from
                    ' row 40.
                    sprPLAccount_Sheet1.Cells(38, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Purchases")), 0, tmptable.Rows(i)("Purchases").ToString)

                    sprPLAccount_Sheet1.Cells(40, c).Text = IIf(IsDBNull(tmptable.Rows(i)("CustomDuty")), 0, tmptable.Rows(i)("CustomDuty").ToString)
                    sprPLAccount_Sheet1.Cells(41, c).Text = IIf(IsDBNull(tmptable.Rows(i)("CounterVailingDuty")), 0, tmptable.Rows(i)("CounterVailingDuty").ToString)
                    sprPLAccount_Sheet1.Cells(42, c).Text = IIf(IsDBNull(tmptable.Rows(i)("SpecialAdditionalDuty")), 0, tmptable.Rows(i)("SpecialAdditionalDuty").ToString)
                    sprPLAccount_Sheet1.Cells(43, c).Text = IIf(IsDBNull(tmptable.Rows(i)("UnionExciseDutyOnPurchase")), 0, tmptable.Rows(i)("UnionExciseDutyOnPurchase").ToString)
                    sprPLAccount_Sheet1.Cells(44, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ServiceTaxOnPurchase")), 0, tmptable.Rows(i)("ServiceTaxOnPurchase").ToString)
                    sprPLAccount_Sheet1.Cells(45, c).Text = IIf(IsDBNull(tmptable.Rows(i)("VATOnPurchase")), 0, tmptable.Rows(i)("VATOnPurchase").ToString)
                    sprPLAccount_Sheet1.Cells(46, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AnyOtherTaxPaid")), 0, tmptable.Rows(i)("AnyOtherTaxPaid").ToString)


                    ' Manufacturing and operating costs run without a gap through rows 48 to 53.
                    sprPLAccount_Sheet1.Cells(48, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Freight")), 0, tmptable.Rows(i)("Freight").ToString)
                    sprPLAccount_Sheet1.Cells(49, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Consumption")), 0, tmptable.Rows(i)("Consumption").ToString)
                    sprPLAccount_Sheet1.Cells(50, c).Text = IIf(IsDBNull(tmptable.Rows(i)("PowerAndFuel")), 0, tmptable.Rows(i)("PowerAndFuel").ToString)
                    sprPLAccount_Sheet1.Cells(51, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Rents")), 0, tmptable.Rows(i)("Rents").ToString)
                    sprPLAccount_Sheet1.Cells(52, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RepairsToBuilding")), 0, tmptable.Rows(i)("RepairsToBuilding").ToString)
                    sprPLAccount_Sheet1.Cells(53, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RepairsToMachinery")), 0, tmptable.Rows(i)("RepairsToMachinery").ToString)


                    ' The employee cost block uses rows 55 to 64 without a gap. Row 65 is not
                    ' written.
                    sprPLAccount_Sheet1.Cells(55, c).Text = IIf(IsDBNull(tmptable.Rows(i)("SalaryAndWages")), 0, tmptable.Rows(i)("SalaryAndWages").ToString)
                    sprPLAccount_Sheet1.Cells(56, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Bonus")), 0, tmptable.Rows(i)("Bonus").ToString)
                    sprPLAccount_Sheet1.Cells(57, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Reimbursement")), 0, tmptable.Rows(i)("Reimbursement").ToString)
                    sprPLAccount_Sheet1.Cells(58, c).Text = IIf(IsDBNull(tmptable.Rows(i)("LeaveEncashment")), 0, tmptable.Rows(i)("LeaveEncashment").ToString)
                    sprPLAccount_Sheet1.Cells(59, c).Text = IIf(IsDBNull(tmptable.Rows(i)("LeaveTravelBenefit")), 0, tmptable.Rows(i)("LeaveTravelBenefit").ToString)
                    sprPLAccount_Sheet1.Cells(60, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ContributionToSuperAnnuation")), 0, tmptable.Rows(i)("ContributionToSuperAnnuation").ToString)
                    sprPLAccount_Sheet1.Cells(61, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ContributionToRecgPF")), 0, tmptable.Rows(i)("ContributionToRecgPF").ToString)
                    sprPLAccount_Sheet1.Cells(62, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ContributionToGradutyFund")), 0, tmptable.Rows(i)("ContributionToGradutyFund").ToString)
                    sprPLAccount_Sheet1.Cells(63, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ContributionToOtherFund")), 0, tmptable.Rows(i)("ContributionToOtherFund").ToString)
                    sprPLAccount_Sheet1.Cells(64, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AnyOtherBenefit")), 0, tmptable.Rows(i)("AnyOtherBenefit").ToString)

                    ' Row 67 holds the FBTPaid total, and the line below reads this cell back to
                    ' decide on row 66.
                    sprPLAccount_Sheet1.Cells(67, c).Text = IIf(IsDBNull(tmptable.Rows(i)("FBTPaid")), 0, tmptable.Rows(i)("FBTPaid").ToString)
                    ' Val reads the text just written. For example, a total of 250 gives 250, so
                    ' row 66 is set to "Yes". A zero, negative or NULL total leaves row 66 as it
                    ' was, because it is never set back to another value.
                    If Val(sprPLAccount_Sheet1.Cells(67, c).Value) > 0 Then sprPLAccount_Sheet1.Cells(66, c).Text = "Yes"

                    ' Insurance items use rows 69 to 72, after the FBT flag and amount.
                    sprPLAccount_Sheet1.Cells(69, c).Text = IIf(IsDBNull(tmptable.Rows(i)("MedicalInsurance")), 0, tmptable.Rows(i)("MedicalInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(70, c).Text = IIf(IsDBNull(tmptable.Rows(i)("LIP")), 0, tmptable.Rows(i)("LIP").ToString)
                    sprPLAccount_Sheet1.Cells(71, c).Text = IIf(IsDBNull(tmptable.Rows(i)("KeyMansInsurance")), 0, tmptable.Rows(i)("KeyMansInsurance").ToString)
                    sprPLAccount_Sheet1.Cells(72, c).Text = IIf(IsDBNull(tmptable.Rows(i)("OtherInsurance")), 0, tmptable.Rows(i)("OtherInsurance").ToString)


                    ' Workmen and promotion expenses fill rows 74 to 79 without a gap.
                    sprPLAccount_Sheet1.Cells(74, c).Text = IIf(IsDBNull(tmptable.Rows(i)("WorkExpences")), 0, tmptable.Rows(i)("WorkExpences").ToString)
                    sprPLAccount_Sheet1.Cells(75, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Entertainment")), 0, tmptable.Rows(i)("Entertainment").ToString)
                    sprPLAccount_Sheet1.Cells(76, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Hospitality")), 0, tmptable.Rows(i)("Hospitality").ToString)
                    sprPLAccount_Sheet1.Cells(77, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Conference")), 0, tmptable.Rows(i)("Conference").ToString)
                    sprPLAccount_Sheet1.Cells(78, c).Text = IIf(IsDBNull(tmptable.Rows(i)("SalesAndPromotion")), 0, tmptable.Rows(i)("SalesAndPromotion").ToString)
                    sprPLAccount_Sheet1.Cells(79, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Advertisement")), 0, tmptable.Rows(i)("Advertisement").ToString)


                    ' Commission goes in rows 81 and 82, and rows 83 and 84 are skipped before the
                    ' royalty figures.
                    sprPLAccount_Sheet1.Cells(81, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Commission")), 0, tmptable.Rows(i)("Commission").ToString)
                    sprPLAccount_Sheet1.Cells(82, c).Text = IIf(IsDBNull(tmptable.Rows(i)("CommissionOthers")), 0, tmptable.Rows(i)("CommissionOthers").ToString)

                    ' Royalty totals use rows 85 and 86, and professional fees follow at rows 89
                    ' and 90 after another gap.
                    sprPLAccount_Sheet1.Cells(85, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RoyaltyNonResident")), 0, tmptable.Rows(i)("RoyaltyNonResident").ToString)
                    sprPLAccount_Sheet1.Cells(86, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RoyaltyOthers")), 0, tmptable.Rows(i)("RoyaltyOthers").ToString)


                    sprPLAccount_Sheet1.Cells(89, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfessionalNonResident")), 0, tmptable.Rows(i)("ProfessionalNonResident").ToString)
                    sprPLAccount_Sheet1.Cells(90, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfessionalOthers")), 0, tmptable.Rows(i)("ProfessionalOthers").ToString)

                    ' Travel and conveyance use rows 92 to 95. The next block goes straight on at
                    ' row 96, so there is no spare row between them.
                    sprPLAccount_Sheet1.Cells(92, c).Text = IIf(IsDBNull(tmptable.Rows(i)("HotelBoarding")), 0, tmptable.Rows(i)("HotelBoarding").ToString)
                    sprPLAccount_Sheet1.Cells(93, c).Text = IIf(IsDBNull(tmptable.Rows(i)("TravelingExpences")), 0, tmptable.Rows(i)("TravelingExpences").ToString)
                    sprPLAccount_Sheet1.Cells(94, c).Text = IIf(IsDBNull(tmptable.Rows(i)("TravelingExpencesInclude")), 0, tmptable.Rows(i)("TravelingExpencesInclude").ToString)
                    sprPLAccount_Sheet1.Cells(95, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ConveyanceExpences")), 0, tmptable.Rows(i)("ConveyanceExpences").ToString)


                    ' Rows 96 to 102 are contiguous, so adding an item here would mean moving
                    ' every row index below it.
                    sprPLAccount_Sheet1.Cells(96, c).Text = IIf(IsDBNull(tmptable.Rows(i)("TelephoneExpences")), 0, tmptable.Rows(i)("TelephoneExpences").ToString)
                    sprPLAccount_Sheet1.Cells(97, c).Text = IIf(IsDBNull(tmptable.Rows(i)("GuestHouseExpences")), 0, tmptable.Rows(i)("GuestHouseExpences").ToString)
                    sprPLAccount_Sheet1.Cells(98, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ClubExpences")), 0, tmptable.Rows(i)("ClubExpences").ToString)
                    sprPLAccount_Sheet1.Cells(99, c).Text = IIf(IsDBNull(tmptable.Rows(i)("FestivalCelebrationExpences")), 0, tmptable.Rows(i)("FestivalCelebrationExpences").ToString)
                    sprPLAccount_Sheet1.Cells(100, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ScholarShip")), 0, tmptable.Rows(i)("ScholarShip").ToString)
                    sprPLAccount_Sheet1.Cells(101, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Gift")), 0, tmptable.Rows(i)("Gift").ToString)
                    sprPLAccount_Sheet1.Cells(102, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Donation")), 0, tmptable.Rows(i)("Donation").ToString)


                    ' Rates and taxes paid use rows 104 to 108, and row 103 is not written.
                    sprPLAccount_Sheet1.Cells(104, c).Text = IIf(IsDBNull(tmptable.Rows(i)("UnionExciseDutyTaxPaid")), 0, tmptable.Rows(i)("UnionExciseDutyTaxPaid").ToString)
                    sprPLAccount_Sheet1.Cells(105, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ServiceTaxPaid")), 0, tmptable.Rows(i)("ServiceTaxPaid").ToString)
                    sprPLAccount_Sheet1.Cells(106, c).Text = IIf(IsDBNull(tmptable.Rows(i)("VATPaid")), 0, tmptable.Rows(i)("VATPaid").ToString)
                    sprPLAccount_Sheet1.Cells(107, c).Text = IIf(IsDBNull(tmptable.Rows(i)("CessPaid")), 0, tmptable.Rows(i)("CessPaid").ToString)
                    sprPLAccount_Sheet1.Cells(108, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AnyOtherRatePaid")), 0, tmptable.Rows(i)("AnyOtherRatePaid").ToString)

                    ' The audit fee goes in row 110. The two items that follow, other expenses and
                    ' bad debts, each may fill a detail sheet first.
                    sprPLAccount_Sheet1.Cells(110, c).Text = IIf(IsDBNull(tmptable.Rows(i)("AuditFee")), 0, tmptable.Rows(i)("AuditFee").ToString)
                    ' When the other-expenses total is not NULL, the third detail sheet is filled
                    ' before row 111 is written.
                    If Not tmptable.Rows(i)("OtherExpences").ToString = "" Then
                        FillBSPLDetails("Other Expences-PL Account", sprPLDetails3_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(111, c).Text = IIf(IsDBNull(tmptable.Rows(i)("OtherExpences")), 0, tmptable.Rows(i)("OtherExpences").ToString)
                    ' This has the same rule for bad debts, using the fourth detail sheet, before
                    ' row 112 is written.
                    If Not tmptable.Rows(i)("BadDebts").ToString = "" Then
                        FillBSPLDetails("Bad debts-PL Account", sprPLDetails4_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(112, c).Text = IIf(IsDBNull(tmptable.Rows(i)("BadDebts")), 0, tmptable.Rows(i)("BadDebts").ToString)
                    ' The two parts of bad debts go into rows 113 and 114. They are read
                    ' separately and are not checked against the total in row 112.
                    sprPLAccount_Sheet1.Cells(113, c).Text = IIf(IsDBNull(tmptable.Rows(i)("BadDebtsMoreThanLakh")), 0, tmptable.Rows(i)("BadDebtsMoreThanLakh").ToString)
                    sprPLAccount_Sheet1.Cells(114, c).Text = IIf(IsDBNull(tmptable.Rows(i)("BadDebtsLessThanLakh")), 0, tmptable.Rows(i)("BadDebtsLessThanLakh").ToString)

                    ' Provisions use rows 116 and 117, and interest begins at row 120.
                    sprPLAccount_Sheet1.Cells(116, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProvisionForBadDebts")), 0, tmptable.Rows(i)("ProvisionForBadDebts").ToString)
                    sprPLAccount_Sheet1.Cells(117, c).Text = IIf(IsDBNull(tmptable.Rows(i)("OtherProvision")), 0, tmptable.Rows(i)("OtherProvision").ToString)

                    sprPLAccount_Sheet1.Cells(120, c).Text = IIf(IsDBNull(tmptable.Rows(i)("InterestAmount")), 0, tmptable.Rows(i)("InterestAmount").ToString)
                    sprPLAccount_Sheet1.Cells(121, c).Text = IIf(IsDBNull(tmptable.Rows(i)("InterestOthers")), 0, tmptable.Rows(i)("InterestOthers").ToString)
                    ' Depreciation is at row 123, one row after the interest pair, because row 122
                    ' is skipped.
                    sprPLAccount_Sheet1.Cells(123, c).Text = IIf(IsDBNull(tmptable.Rows(i)("DepreciationAmount")), 0, tmptable.Rows(i)("DepreciationAmount").ToString)


                    ' Tax provisions use rows 125 and 126. The balance brought forward from the
                    ' previous year goes to row 128 below.
                    sprPLAccount_Sheet1.Cells(125, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProvisionForCurrentTax")), 0, tmptable.Rows(i)("ProvisionForCurrentTax").ToString)
                    sprPLAccount_Sheet1.Cells(126, c).Text = IIf(IsDBNull(tmptable.Rows(i)("ProfitForDeferredTax")), 0, tmptable.Rows(i)("ProfitForDeferredTax").ToString)
                    sprPLAccount_Sheet1.Cells(128, c).Text = IIf(IsDBNull(tmptable.Rows(i)("BalanceBFFromPreviousYear")), 0, tmptable.Rows(i)("BalanceBFFromPreviousYear").ToString)

                    ' Rows 129 and 130 are not written, and the appropriation items run through
                    ' rows 131 to 134.
                    sprPLAccount_Sheet1.Cells(131, c).Text = IIf(IsDBNull(tmptable.Rows(i)("TransferToReserveSurplus")), 0, tmptable.Rows(i)("TransferToReserveSurplus").ToString)

                    sprPLAccount_Sheet1.Cells(132, c).Text = IIf(IsDBNull(tmptable.Rows(i)("Proposeddividend")), 0, tmptable.Rows(i)("Proposeddividend").ToString)


                    sprPLAccount_Sheet1.Cells(133, c).Text = IIf(IsDBNull(tmptable.Rows(i)("taxondividend")), 0, tmptable.Rows(i)("taxondividend").ToString)
                    sprPLAccount_Sheet1.Cells(134, c).Text = IIf(IsDBNull(tmptable.Rows(i)("taxondividendearlyyrs")), 0, tmptable.Rows(i)("taxondividendearlyyrs").ToString)

                    ' The regular-books figures use rows 138 to 141, after the rows left untouched
                    ' from 135 to 137.
                    sprPLAccount_Sheet1.Cells(138, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RegularBookGrossReceipt")), 0, tmptable.Rows(i)("RegularBookGrossReceipt").ToString)
                    sprPLAccount_Sheet1.Cells(139, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RegularBookGrossProfit")), 0, tmptable.Rows(i)("RegularBookGrossProfit").ToString)
                    sprPLAccount_Sheet1.Cells(140, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RegularBookExpenses")), 0, tmptable.Rows(i)("RegularBookExpenses").ToString)
                    ' This is the last cell the loop writes. Any new column added to the SUM query
                    ' also needs its own line in this list, or its total is fetched but never
                    ' shown.
                    sprPLAccount_Sheet1.Cells(141, c).Text = IIf(IsDBNull(tmptable.Rows(i)("RegularBookNetProfit")), 0, tmptable.Rows(i)("RegularBookNetProfit").ToString)
                Next
            End If
            ' The grid's change handler is called directly, with Nothing as both sender and event
            ' arguments, so its logic runs once over all the loaded values instead of once per
            ' cell. It runs whenever the existence check passed, even if the second query returned
            ' no rows.
            sprPLAccount_Change(Nothing, Nothing)
        End If
' Both normal completion and the error path leave the method through this label.
ExitPoint:
        Exit Sub
ErrHandler:
        ' The tag names the form and method, so a logged error can be traced back to this load.
        ClsError.LogError("frmITR616 - FillPLAccount")
        ClsError.ReportErrors()
        ' Resume clears the error state and goes to ExitPoint, so the method returns to its caller
        ' normally instead of raising the error.
        Resume ExitPoint
    End Sub

End Class
