' Fills the profit-and-loss grid and adds to the balance-sheet grid for the current assessee,
' drawing on two database tables. Book-account entries are summed twice: once for businesses not
' labelled '44ADA Details' and once for those that are. Each pass sets its own receipt, profit and
' expense rows in column 6 and adds debtors, creditors, stock and cash into balance-sheet rows 83
' to 86. If FinPLIndOrHUF holds rows for the financial year, their summed line items are then
' copied into fixed PL rows, and their receipt and profit totals are added on top of the first two
' passes. The method relies on intAssesseeNo, strAY and strFY being set beforehand, and the order
' of the three passes decides the accumulated totals.
Imports System.io
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports Microsoft.Office.Interop

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the assessee's figures into fixed row positions of the PL and balance-sheet grids and
    ''' returns nothing. Some cells are overwritten, while others are added to their current
    ''' contents, so the result depends on what the grids held before the call.
    ''' </summary>
    Private Sub FillSchedulePL()
        Dim lngIncomeSource As Short
        ' This is the column the FinPLIndOrHUF pass writes to. It equals the literal column 6 used
        ' by the two BookAccountDetails passes, so both must change together; otherwise the
        ' accumulated totals in rows 134 to 142 would be split across two columns.
        lngIncomeSource = 6
        Dim i As Integer
        i = 0
        Dim dt As New DataTable

        ' SUM without GROUP BY yields a single row even when nothing matches, with NULL in each
        ' column. The subquery limits the sum to business entries whose Business differs from
        ' '44ADA Details'. Under SQL comparison rules, entries with a NULL Business are counted
        ' neither here nor in the next pass.
        strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and BussSrNo In( select SrNo from BusinessProfessionDetails where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and Business<>'44ADA Details')"
        ' dt1 and strsql are not local to this method, so after it runs they are left holding the
        ' last query and table used here.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' An all-NULL aggregate row turns into zeros in the lines below: DBNull.ToString gives an
        ' empty string, and Val of an empty string is 0.
        If dt1.Rows.Count > 0 Then
            ' Rows 134 to 136 are assigned rather than added to, so earlier content is replaced.
            ' The FinPLIndOrHUF pass later adds its own receipts, profit and expenses on top of
            ' these values.
            sprPLAccount_Sheet1.Cells(134, 6).Value = Val(dt1.Rows(0).Item("GrossReceipts").ToString)
            sprPLAccount_Sheet1.Cells(135, 6).Value = Val(dt1.Rows(0).Item("GrossProfit").ToString)
            sprPLAccount_Sheet1.Cells(136, 6).Value = Val(dt1.Rows(0).Item("Expences").ToString)
            ' Balance-sheet rows 83 to 86 are added to rather than replaced, so they must hold the
            ' intended starting value before this method runs. The next pass adds again, making
            ' each cell the total of both business groups. For example, 0 existing, 40000 debtors
            ' here and 15000 in the next pass give 55000.
            sprBalanceSheet_Sheet1.Cells(83, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) + Val(dt1.Rows(0).Item("SundryDebtors").ToString)
            sprBalanceSheet_Sheet1.Cells(84, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) + Val(dt1.Rows(0).Item("SundryCreditors").ToString)
            sprBalanceSheet_Sheet1.Cells(85, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) + Val(dt1.Rows(0).Item("StockInTrade").ToString)
            sprBalanceSheet_Sheet1.Cells(86, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(86, 6).Value) + Val(dt1.Rows(0).Item("CashBalance").ToString)
        End If
        ' Same aggregate as above, but only for business entries labelled exactly '44ADA Details'.
        ' Its receipts, profit and expenses go to the separate rows 139 to 141, while its
        ' balance-sheet figures join the same four cells as before.
        strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and BussSrNo In( select SrNo from BusinessProfessionDetails where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and Business='44ADA Details')"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' These three rows are assigned here and later increased by the profession totals from
            ' FinPLIndOrHUF.
            sprPLAccount_Sheet1.Cells(139, 6).Value = Val(dt1.Rows(0).Item("GrossReceipts").ToString)
            sprPLAccount_Sheet1.Cells(140, 6).Value = Val(dt1.Rows(0).Item("GrossProfit").ToString)
            sprPLAccount_Sheet1.Cells(141, 6).Value = Val(dt1.Rows(0).Item("Expences").ToString)
            ' This second addition is why a repeated call, with no reset of rows 83 to 86 in
            ' between, would count both business groups again.
            sprBalanceSheet_Sheet1.Cells(83, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) + Val(dt1.Rows(0).Item("SundryDebtors").ToString)
            sprBalanceSheet_Sheet1.Cells(84, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) + Val(dt1.Rows(0).Item("SundryCreditors").ToString)
            sprBalanceSheet_Sheet1.Cells(85, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) + Val(dt1.Rows(0).Item("StockInTrade").ToString)
            sprBalanceSheet_Sheet1.Cells(86, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(86, 6).Value) + Val(dt1.Rows(0).Item("CashBalance").ToString)

        End If

        ' The third pass runs only if the financial-year table has a row for the assessee. It
        ' filters by strFY, while the two passes above filter by strAY.
        strsql = "SELECT * FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        dt = New DataTable
        ' This first result is used only as an existence test; it is replaced by the aggregate
        ' fetched just below.
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Sums every line item across all matching FinPLIndOrHUF rows, so several rows for one
            ' assessee and year collapse into one figure per item.
            strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid,SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid,SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee,SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceipts) AS GrossReceipts, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
            dt = GetTable(strsql)
            ' If this aggregate comes back with no rows, the Else branch below falls back to
            ' unfiltered BookAccountDetails totals for rows 134 to 136.
            If dt.Rows.Count > 0 Then
                Dim j As Short
                j = 0
                ' Sales of goods uses ToString directly. For a NULL sum this gives the same empty
                ' text as the IIf pattern used on most of the following lines.
                sprPLAccount_Sheet1.Cells(3, lngIncomeSource).Text = dt.Rows(j).Item("Salesofgoods").ToString
                ' Each IIf line writes an empty string for a NULL sum and the summed value
                ' otherwise. IIf evaluates both branches, which does no harm here because reading
                ' Item returns DBNull rather than failing.
                sprPLAccount_Sheet1.Cells(4, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Salesofservices")), "", dt.Rows(j).Item("Salesofservices"))
                ' The details grid for other operating revenue is filled only when the summed
                ' column is non-NULL, that is, when at least one matching row had a value. A sum
                ' of exactly 0 still passes and triggers the fill.
                If dt.Rows(j).Item("Otheroperating").ToString <> "" Then
                    FillsprPL1Details("Other operating revenues-PL Account", sprPLDetails1_Sheet1)
                End If
                sprPLAccount_Sheet1.Cells(5, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Otheroperating")), "", dt.Rows(j).Item("Otheroperating"))
                ' Gross profession receipts go to row 7. Rows 6 and 8 are not written by this
                ' method.
                sprPLAccount_Sheet1.Cells(7, lngIncomeSource).Text = dt.Rows(j).Item("GrossProfession").ToString
                ' Duties and taxes on sales occupy rows 9 to 12. Other-income items resume at row
                ' 16, leaving rows 13 to 15 untouched here.
                sprPLAccount_Sheet1.Cells(9, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("UnionExciseDuties")), "", dt.Rows(j).Item("UnionExciseDuties"))
                sprPLAccount_Sheet1.Cells(10, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ServiceTax")), "", dt.Rows(j).Item("ServiceTax"))
                sprPLAccount_Sheet1.Cells(11, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("VAT")), "", dt.Rows(j).Item("VAT"))
                sprPLAccount_Sheet1.Cells(12, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AnyOtherDuty")), "", dt.Rows(j).Item("AnyOtherDuty"))
                sprPLAccount_Sheet1.Cells(16, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Rent")), "", dt.Rows(j).Item("Rent"))
                sprPLAccount_Sheet1.Cells(17, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("CommissionOthIncome")), "", dt.Rows(j).Item("CommissionOthIncome"))
                sprPLAccount_Sheet1.Cells(18, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Dividend")), "", dt.Rows(j).Item("Dividend"))
                sprPLAccount_Sheet1.Cells(19, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Interest")), "", dt.Rows(j).Item("Interest"))
                sprPLAccount_Sheet1.Cells(20, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfitOnSaleOfFixedAsset")), "", dt.Rows(j).Item("ProfitOnSaleOfFixedAsset"))
                sprPLAccount_Sheet1.Cells(21, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfitOnSaleOnInvest")), "", dt.Rows(j).Item("ProfitOnSaleOnInvest"))
                sprPLAccount_Sheet1.Cells(22, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfitOnSaleOfOtherInvestment")), "", dt.Rows(j).Item("ProfitOnSaleOfOtherInvestment"))
                sprPLAccount_Sheet1.Cells(23, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfitOnCurrencyFluctuation")), "", dt.Rows(j).Item("ProfitOnCurrencyFluctuation"))
                sprPLAccount_Sheet1.Cells(24, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AgricultureIncome")), "", dt.Rows(j).Item("AgricultureIncome"))
                ' The second details grid is filled under the same non-NULL rule, keyed on the
                ' any-other-income column.
                If dt.Rows(j).Item("AnyOtherIncome").ToString <> "" Then
                    FillsprPL1Details("Any other income-PL Account", sprPLDetails2_Sheet1)
                End If
                sprPLAccount_Sheet1.Cells(25, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AnyOtherIncome")), "", dt.Rows(j).Item("AnyOtherIncome"))
                ' Closing stock goes to rows 28 to 30 and opening stock to rows 34 to 36, each in
                ' raw-material, work and finished order.
                sprPLAccount_Sheet1.Cells(28, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ClosingStockRawMaterial")), "", dt.Rows(j).Item("ClosingStockRawMaterial"))
                sprPLAccount_Sheet1.Cells(29, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ClosingStockWork")), "", dt.Rows(j).Item("ClosingStockWork"))
                sprPLAccount_Sheet1.Cells(30, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ClosingStockFinished")), "", dt.Rows(j).Item("ClosingStockFinished"))
                sprPLAccount_Sheet1.Cells(34, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("OpeningStockRawMaterial")), "", dt.Rows(j).Item("OpeningStockRawMaterial"))
                sprPLAccount_Sheet1.Cells(35, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("OpeningStockWork")), "", dt.Rows(j).Item("OpeningStockWork"))
                sprPLAccount_Sheet1.Cells(36, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("OpeningStockFinished")), "", dt.Rows(j).Item("OpeningStockFinished"))
                ' Purchases sit in row 38, and the duties paid on purchases follow in rows 40 to
                ' 46.
                sprPLAccount_Sheet1.Cells(38, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Purchases")), "", dt.Rows(j).Item("Purchases"))
                sprPLAccount_Sheet1.Cells(40, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("CustomDuty")), "", dt.Rows(j).Item("CustomDuty"))
                sprPLAccount_Sheet1.Cells(41, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("CounterVailingDuty")), "", dt.Rows(j).Item("CounterVailingDuty"))
                sprPLAccount_Sheet1.Cells(42, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("SpecialAdditionalDuty")), "", dt.Rows(j).Item("SpecialAdditionalDuty"))
                sprPLAccount_Sheet1.Cells(43, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("UnionExciseDutyOnPurchase")), "", dt.Rows(j).Item("UnionExciseDutyOnPurchase"))
                sprPLAccount_Sheet1.Cells(44, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ServiceTaxOnPurchase")), "", dt.Rows(j).Item("ServiceTaxOnPurchase"))
                sprPLAccount_Sheet1.Cells(45, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("VATOnPurchase")), "", dt.Rows(j).Item("VATOnPurchase"))
                sprPLAccount_Sheet1.Cells(46, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AnyOtherTaxPaid")), "", dt.Rows(j).Item("AnyOtherTaxPaid"))
                sprPLAccount_Sheet1.Cells(48, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Freight")), "", dt.Rows(j).Item("Freight"))
                sprPLAccount_Sheet1.Cells(49, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Consumption")), "", dt.Rows(j).Item("Consumption"))
                sprPLAccount_Sheet1.Cells(50, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("PowerAndFuel")), "", dt.Rows(j).Item("PowerAndFuel"))
                sprPLAccount_Sheet1.Cells(51, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Rents")), "", dt.Rows(j).Item("Rents"))
                sprPLAccount_Sheet1.Cells(52, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("RepairsToBuilding")), "", dt.Rows(j).Item("RepairsToBuilding"))
                sprPLAccount_Sheet1.Cells(53, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("RepairsToMachinery")), "", dt.Rows(j).Item("RepairsToMachinery"))
                ' Employee-cost items fill the consecutive rows 55 to 64.
                sprPLAccount_Sheet1.Cells(55, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("SalaryAndWages")), "", dt.Rows(j).Item("SalaryAndWages"))
                sprPLAccount_Sheet1.Cells(56, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Bonus")), "", dt.Rows(j).Item("Bonus"))
                sprPLAccount_Sheet1.Cells(57, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Reimbursement")), "", dt.Rows(j).Item("Reimbursement"))
                sprPLAccount_Sheet1.Cells(58, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("LeaveEncashment")), "", dt.Rows(j).Item("LeaveEncashment"))
                sprPLAccount_Sheet1.Cells(59, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("LeaveTravelBenefit")), "", dt.Rows(j).Item("LeaveTravelBenefit"))
                sprPLAccount_Sheet1.Cells(60, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ContributionToSuperAnnuation")), "", dt.Rows(j).Item("ContributionToSuperAnnuation"))
                sprPLAccount_Sheet1.Cells(61, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ContributionToRecgPF")), "", dt.Rows(j).Item("ContributionToRecgPF"))
                sprPLAccount_Sheet1.Cells(62, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ContributionToGradutyFund")), "", dt.Rows(j).Item("ContributionToGradutyFund"))
                sprPLAccount_Sheet1.Cells(63, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ContributionToOtherFund")), "", dt.Rows(j).Item("ContributionToOtherFund"))
                sprPLAccount_Sheet1.Cells(64, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AnyOtherBenefit")), "", dt.Rows(j).Item("AnyOtherBenefit"))
                ' Rows 66 and 67 are set at the end of this pass from AmountIfYes. Insurance items
                ' continue here at rows 69 to 72.
                sprPLAccount_Sheet1.Cells(69, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("MedicalInsurance")), "", dt.Rows(j).Item("MedicalInsurance"))
                sprPLAccount_Sheet1.Cells(70, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("LIP")), "", dt.Rows(j).Item("LIP"))
                sprPLAccount_Sheet1.Cells(71, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("KeyMansInsurance")), "", dt.Rows(j).Item("KeyMansInsurance"))
                sprPLAccount_Sheet1.Cells(72, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("OtherInsurance")), "", dt.Rows(j).Item("OtherInsurance"))
                sprPLAccount_Sheet1.Cells(74, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("WorkExpences")), "", dt.Rows(j).Item("WorkExpences"))
                sprPLAccount_Sheet1.Cells(75, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Entertainment")), "", dt.Rows(j).Item("Entertainment"))
                sprPLAccount_Sheet1.Cells(76, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Hospitality")), "", dt.Rows(j).Item("Hospitality"))
                sprPLAccount_Sheet1.Cells(77, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Conference")), "", dt.Rows(j).Item("Conference"))
                sprPLAccount_Sheet1.Cells(78, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("SalesAndPromotion")), "", dt.Rows(j).Item("SalesAndPromotion"))
                sprPLAccount_Sheet1.Cells(79, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Advertisement")), "", dt.Rows(j).Item("Advertisement"))
                ' Commission and royalty items are spread over rows 81 to 86, with rows 84 and 85
                ' not written here.
                sprPLAccount_Sheet1.Cells(81, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("CommissionPaid")), "", dt.Rows(j).Item("CommissionPaid"))
                sprPLAccount_Sheet1.Cells(82, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("CommissionOthers")), "", dt.Rows(j).Item("CommissionOthers"))
                sprPLAccount_Sheet1.Cells(83, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("RoyaltyPaid")), "", dt.Rows(j).Item("RoyaltyPaid"))
                sprPLAccount_Sheet1.Cells(86, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("RoyaltyWork")), "", dt.Rows(j).Item("RoyaltyWork"))
                sprPLAccount_Sheet1.Cells(89, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfesionalPaid")), "", dt.Rows(j).Item("ProfesionalPaid"))
                sprPLAccount_Sheet1.Cells(90, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfesionalWork")), "", dt.Rows(j).Item("ProfesionalWork"))
                ' Travel, communication, hospitality and gift items run through rows 92 to 102,
                ' and rates and taxes paid through rows 104 to 108.
                sprPLAccount_Sheet1.Cells(92, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("HotelBoarding")), "", dt.Rows(j).Item("HotelBoarding"))
                sprPLAccount_Sheet1.Cells(93, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("TravelingExpences")), "", dt.Rows(j).Item("TravelingExpences"))
                sprPLAccount_Sheet1.Cells(94, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Foreignexpenses")), "", dt.Rows(j).Item("Foreignexpenses"))
                sprPLAccount_Sheet1.Cells(95, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ConveyanceExpences")), "", dt.Rows(j).Item("ConveyanceExpences"))
                sprPLAccount_Sheet1.Cells(96, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("TelephoneExpences")), "", dt.Rows(j).Item("TelephoneExpences"))
                sprPLAccount_Sheet1.Cells(97, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("GuestHouseExpences")), "", dt.Rows(j).Item("GuestHouseExpences"))
                sprPLAccount_Sheet1.Cells(98, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ClubExpences")), "", dt.Rows(j).Item("ClubExpences"))
                sprPLAccount_Sheet1.Cells(99, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("FestivalCelebrationExpences")), "", dt.Rows(j).Item("FestivalCelebrationExpences"))
                sprPLAccount_Sheet1.Cells(100, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ScholarShip")), "", dt.Rows(j).Item("ScholarShip"))
                sprPLAccount_Sheet1.Cells(101, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Gift")), "", dt.Rows(j).Item("Gift"))
                sprPLAccount_Sheet1.Cells(102, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("Donation")), "", dt.Rows(j).Item("Donation"))
                sprPLAccount_Sheet1.Cells(104, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("UnionExciseDutyTaxPaid")), "", dt.Rows(j).Item("UnionExciseDutyTaxPaid"))
                sprPLAccount_Sheet1.Cells(105, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ServiceTaxPaid")), "", dt.Rows(j).Item("ServiceTaxPaid"))
                sprPLAccount_Sheet1.Cells(106, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("VATPaid")), "", dt.Rows(j).Item("VATPaid"))
                sprPLAccount_Sheet1.Cells(107, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("CessPaid")), "", dt.Rows(j).Item("CessPaid"))
                sprPLAccount_Sheet1.Cells(108, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AnyOtherRatePaid")), "", dt.Rows(j).Item("AnyOtherRatePaid"))
                sprPLAccount_Sheet1.Cells(110, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("AuditFee")), "", dt.Rows(j).Item("AuditFee"))
                ' Other expenses and bad debts each fill their own details grid under the same
                ' non-NULL rule, and the details call comes before the summary cell is written.
                If dt.Rows(j).Item("OtherExpences").ToString <> "" Then
                    FillsprPL1Details("Other Expences-PL Account", sprPLDetails3_Sheet1)
                End If
                sprPLAccount_Sheet1.Cells(111, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("OtherExpences")), "", dt.Rows(j).Item("OtherExpences"))
                If dt.Rows(j).Item("BadDebts").ToString <> "" Then
                    FillsprPL1Details("Bad debts-PL Account", sprPLDetails4_Sheet1)
                End If
                sprPLAccount_Sheet1.Cells(113, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("BadDebts")), "", dt.Rows(j).Item("BadDebts"))
                ' The two split bad-debt columns are copied into rows 114 and 115 without any
                ' details-grid fill.
                sprPLAccount_Sheet1.Cells(114, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("BaddebtsOthersmorethanRsonelakh")), "", dt.Rows(j).Item("BaddebtsOthersmorethanRsonelakh"))
                sprPLAccount_Sheet1.Cells(115, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("BaddebtsOtherslessthanRsonelakh")), "", dt.Rows(j).Item("BaddebtsOtherslessthanRsonelakh"))
                sprPLAccount_Sheet1.Cells(117, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProvisionForBadDebts")), "", dt.Rows(j).Item("ProvisionForBadDebts"))
                sprPLAccount_Sheet1.Cells(118, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("OtherProvision")), "", dt.Rows(j).Item("OtherProvision"))
                ' Interest, depreciation, tax provisions and carried balances go to scattered
                ' fixed rows between 121 and 131.
                sprPLAccount_Sheet1.Cells(121, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("InterestAmount")), "", dt.Rows(j).Item("InterestAmount"))
                sprPLAccount_Sheet1.Cells(122, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("InterestOthers")), "", dt.Rows(j).Item("InterestOthers"))
                sprPLAccount_Sheet1.Cells(124, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("DepreciationAmount")), "", dt.Rows(j).Item("DepreciationAmount"))
                sprPLAccount_Sheet1.Cells(126, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProvisionForCurrentTax")), "", dt.Rows(j).Item("ProvisionForCurrentTax"))
                sprPLAccount_Sheet1.Cells(127, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("ProfitForDeferredTax")), "", dt.Rows(j).Item("ProfitForDeferredTax"))
                sprPLAccount_Sheet1.Cells(129, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("BalanceBFFromPreviousYear")), "", dt.Rows(j).Item("BalanceBFFromPreviousYear"))
                sprPLAccount_Sheet1.Cells(131, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(j).Item("TransferToReserveSurplus")), "", dt.Rows(j).Item("TransferToReserveSurplus"))
                ' Unlike the plain copies above, rows 134 to 137 add the FinPLIndOrHUF totals to
                ' what the cells already hold. For rows 134 to 136 that is the non-44ADA figure
                ' set by the first pass. For example, 300000 from BookAccountDetails plus 120000
                ' here gives 420000. A NULL sum adds 0 through Val.
                sprPLAccount_Sheet1.Cells(134, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(134, lngIncomeSource).Value) + Val(dt.Rows(j).Item("GrossReceipts").ToString)
                sprPLAccount_Sheet1.Cells(135, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(135, lngIncomeSource).Value) + Val(dt.Rows(j).Item("GrossProfit").ToString)
                sprPLAccount_Sheet1.Cells(136, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(136, lngIncomeSource).Value) + Val(dt.Rows(j).Item("ExpencesPY").ToString)
                ' No earlier pass in this method sets row 137, so it adds to whatever the grid
                ' held when the method was called.
                sprPLAccount_Sheet1.Cells(137, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(137, lngIncomeSource).Value) + Val(dt.Rows(j).Item("NetProfitPY").ToString)
                ' Rows 139 to 142 do the same for the profession totals, on top of the '44ADA
                ' Details' figures from the second pass. Row 142, like row 137, starts from its
                ' prior content.
                sprPLAccount_Sheet1.Cells(139, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(139, lngIncomeSource).Value) + Val(dt.Rows(j).Item("GrossReceiptsProfession").ToString)
                sprPLAccount_Sheet1.Cells(140, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(140, lngIncomeSource).Value) + Val(dt.Rows(j).Item("GrossProfitProfession").ToString)
                sprPLAccount_Sheet1.Cells(141, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(141, lngIncomeSource).Value) + Val(dt.Rows(j).Item("ExpencesPYProfession").ToString)
                sprPLAccount_Sheet1.Cells(142, lngIncomeSource).Text = Val(sprPLAccount_Sheet1.Cells(142, lngIncomeSource).Value) + Val(dt.Rows(j).Item("NetProfitPYProfession").ToString)
                ' Row 67 shows the raw amount text. Row 66 becomes Yes only when that amount is
                ' numerically above zero, so a NULL sum gives 0 through Val and shows No, as does
                ' a negative total.
                sprPLAccount_Sheet1.Cells(67, lngIncomeSource).Text = dt.Rows(j).Item("AmountIfYes").ToString
                If Val(dt.Rows(j).Item("AmountIfYes").ToString) > 0 Then
                    sprPLAccount_Sheet1.Cells(66, lngIncomeSource).Text = "Yes"
                Else
                    sprPLAccount_Sheet1.Cells(66, lngIncomeSource).Text = "No"
                End If
            Else
                ' This fallback sums all BookAccountDetails entries for the assessment year with
                ' no business filter. Entries labelled '44ADA Details', other business entries and
                ' entries with a NULL Business are therefore all added together.
                strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
                dt = GetTable(strsql)
                If dt.Rows.Count > 0 Then
                    ' These replace rows 134 to 136 outright, overwriting the values from the
                    ' first pass, while rows 139 to 141 keep the second-pass figures. A NULL sum
                    ' here leaves the cell blank rather than 0.
                    sprPLAccount_Sheet1.Cells(134, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(0).Item("GrossReceipts")), "", dt.Rows(0).Item("GrossReceipts"))
                    sprPLAccount_Sheet1.Cells(135, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(0).Item("GrossProfit")), "", dt.Rows(0).Item("GrossProfit"))
                    sprPLAccount_Sheet1.Cells(136, lngIncomeSource).Text = IIf(IsDBNull(dt.Rows(0).Item("Expences")), "", dt.Rows(0).Item("Expences"))
                End If
            End If
        End If

    End Sub

End Class
