' Loads profit-and-loss figures for the current assessee into the form's P&L grid, and in one case
' into four balance-sheet cells. The first query counts matching FinPLIndOrHUF rows. If there are
' none, the method totals BookAccountDetails for the assessment year and writes only gross
' receipts, gross profit, expenses and four balance-sheet totals into column 6. Otherwise it sums
' every P&L column across the matching FinPLIndOrHUF rows and copies each total into a fixed row
' of column 6, calling FillsprPL1Details for four items on the way. It reads the form fields
' intAssesseeNo, strFY and strAY, which must be set before the call, and it overwrites the shared
' strsql and dt1.
Imports Microsoft.Office.Interop
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the data source from whether FinPLIndOrHUF has rows for intAssesseeNo and strFY, then
    ''' writes totals into fixed cell positions. Each row index is tied to the grid layout, so
    ''' inserting or moving a grid row means changing the indices here.
    ''' </summary>
    Private Sub FillSchedulePL()
        ' Despite its name, this value is the column index for every cell written in the detailed
        ' branch. The BookAccountDetails branch writes the literal 6 instead, so both branches
        ' target the same column.
        Dim RowCount As Short = 6
        ' Holds the number of FinPLIndOrHUF rows found for this assessee and financial year; zero
        ' selects the BookAccountDetails branch.
        Dim intCount As Integer = 0

        Dim DTPL As New DataTable
        ' The assessee number is numeric and goes in unquoted. The financial year is a string
        ' literal, so any single quotes in it are doubled to keep the SQL literal intact.
        strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "'"
        ' Getsqlvalue runs the count query; a DBNull result becomes 0, and any other result goes
        ' through Val. For example, a returned "3" gives 3 and takes the Else branch below.
        intCount = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
        ' No detailed P&L rows exist for this year, so only the summary totals from
        ' BookAccountDetails are shown.
        If intCount = 0 Then
            ' This table is keyed by assessment year (strAY), not the financial year used for
            ' FinPLIndOrHUF. Each SUM is aliased so the cells below can read it by name.
            strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY.Replace("'", "''") & "' "
            ' dt1 is a shared form field; the new empty table is replaced by the result of
            ' GetTable on the next line.
            dt1 = New DataTable
            dt1 = GetTable(strsql)
            ' An aggregate SELECT without GROUP BY returns one row even when nothing matches, and
            ' each SUM is then NULL.
            If dt1.Rows.Count > 0 Then
                ' Here the cells get numbers through Value, not text. A NULL sum gives an empty
                ' string from ToString, and Val("") is 0, so the cell shows 0. A sum of 120000.50
                ' gives the number 120000.5.
                sprPLAccount_Sheet1.Cells(133, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("GrossReceipts").ToString), 0, Val(dt1.Rows(0).Item("GrossReceipts").ToString))
                sprPLAccount_Sheet1.Cells(134, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("GrossProfit").ToString), 0, Val(dt1.Rows(0).Item("GrossProfit").ToString))
                sprPLAccount_Sheet1.Cells(135, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("Expences").ToString), 0, Val(dt1.Rows(0).Item("Expences").ToString))
                ' The same three-step conversion fills the balance-sheet grid rows 83 to 86 of
                ' column 6 with debtors, creditors, stock and cash.
                sprBalanceSheet_Sheet1.Cells(83, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("SundryDebtors").ToString), 0, Val(dt1.Rows(0).Item("SundryDebtors").ToString))
                sprBalanceSheet_Sheet1.Cells(84, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("SundryCreditors").ToString), 0, Val(dt1.Rows(0).Item("SundryCreditors").ToString))
                sprBalanceSheet_Sheet1.Cells(85, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("StockInTrade").ToString), 0, Val(dt1.Rows(0).Item("StockInTrade").ToString))
                sprBalanceSheet_Sheet1.Cells(86, 6).Value = IIf(IsDBNull(dt1.Rows(0).Item("CashBalance").ToString), 0, Val(dt1.Rows(0).Item("CashBalance").ToString))
            End If
        Else
            ' This selects every column, but only the row count is used. It decides whether the
            ' aggregate query below runs, and DTPL is then overwritten with that query's result.
            strsql = "SELECT * FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
            DTPL = GetTable(strsql)
            ' Without at least one row, nothing in the P&L grid is written on this path.
            If DTPL.Rows.Count > 0 Then
                ' Each SUM collapses all FinPLIndOrHUF rows for the assessee and year into a
                ' single total per column. Each alias must equal the name passed to Item below; a
                ' mismatch makes the DataRow lookup throw because the column does not exist. Rows
                ' of 100 and 250 for Rent, for example, give Rent = 350.
                strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,SUM(Otheroperating) AS Otheroperating, " & _
                        "SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, " & _
                        "SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, " & _
                        "SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment," & _
                        "SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, " & _
                        "SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, " & _
                        "SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, " & _
                        "SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, " & _
                        "SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,SUM(PowerAndFuel) AS PowerAndFuel, " & _
                        "SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, " & _
                        "SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, " & _
                        "SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,SUM(FBTPaid) AS FBTPaid, " & _
                        "SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,SUM(OtherInsurance) AS OtherInsurance, " & _
                        "SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, " & _
                        "SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, " & _
                        "SUM(ProfesionalPaid) AS ProfesionalPaid,SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, " & _
                        "SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, " & _
                        "SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid," & _
                        "SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee," & _
                        "SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, " & _
                        "SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, " & _
                        "SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, " & _
                        "SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceipts) AS GrossReceipts, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY" & _
                        " FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
                ' DTPL now holds the single aggregated row rather than the raw rows from the
                ' earlier SELECT *.
                DTPL = GetTable(strsql)
                ' An aggregate query without GROUP BY yields exactly one row here, so this test
                ' passes whenever the query succeeds.
                If DTPL.Rows.Count > 0 Then

                    ' Index of the only aggregated row; every lookup below reads from it.
                    Dim introw As Short = 0
                    ' Each line follows one pattern: a NULL sum leaves the cell blank, and any
                    ' other sum is assigned to the cell's Text through IIf's Object result. Sales
                    ' of 150000 and 50000 across two rows, for example, put 200000 in row 3 of
                    ' column 6.
                    sprPLAccount_Sheet1.Cells(3, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Salesofgoods")), "", DTPL.Rows(introw).Item("Salesofgoods"))
                    sprPLAccount_Sheet1.Cells(4, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Salesofservices")), "", DTPL.Rows(introw).Item("Salesofservices"))
                    ' DBNull.ToString returns an empty string, so the detail sheet is filled only
                    ' when at least one matching row had a non-NULL value for this column.
                    If DTPL.Rows(introw).Item("Otheroperating").ToString <> "" Then
                        ' The label and the target detail sheet are passed together; each of the
                        ' four detail calls in this method pairs one label with its own sheet.
                        FillsprPL1Details("Other operating revenues-PL Account", sprPLDetails1_Sheet1)
                    End If
                    ' The total is written after the detail call, so any change that call makes to
                    ' the grid is followed by this assignment for row 5.
                    sprPLAccount_Sheet1.Cells(5, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Otheroperating")), "", DTPL.Rows(introw).Item("Otheroperating"))
                    ' Rows 6, 7 and 12 to 14 are skipped; the duty and tax totals go to rows 8 to
                    ' 11 only.
                    sprPLAccount_Sheet1.Cells(8, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("UnionExciseDuties")), "", DTPL.Rows(introw).Item("UnionExciseDuties"))
                    sprPLAccount_Sheet1.Cells(9, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ServiceTax")), "", DTPL.Rows(introw).Item("ServiceTax"))
                    sprPLAccount_Sheet1.Cells(10, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("VAT")), "", DTPL.Rows(introw).Item("VAT"))
                    sprPLAccount_Sheet1.Cells(11, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AnyOtherDuty")), "", DTPL.Rows(introw).Item("AnyOtherDuty"))
                    ' Other-income items occupy rows 15 to 24 contiguously; AnyOtherIncome is
                    ' written last, at row 24, after its own detail call.
                    sprPLAccount_Sheet1.Cells(15, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Rent")), "", DTPL.Rows(introw).Item("Rent"))
                    sprPLAccount_Sheet1.Cells(16, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("CommissionOthIncome")), "", DTPL.Rows(introw).Item("CommissionOthIncome"))
                    sprPLAccount_Sheet1.Cells(17, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Dividend")), "", DTPL.Rows(introw).Item("Dividend"))
                    sprPLAccount_Sheet1.Cells(18, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Interest")), "", DTPL.Rows(introw).Item("Interest"))
                    sprPLAccount_Sheet1.Cells(19, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfitOnSaleOfFixedAsset")), "", DTPL.Rows(introw).Item("ProfitOnSaleOfFixedAsset"))
                    sprPLAccount_Sheet1.Cells(20, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfitOnSaleOnInvest")), "", DTPL.Rows(introw).Item("ProfitOnSaleOnInvest"))
                    sprPLAccount_Sheet1.Cells(21, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfitOnSaleOfOtherInvestment")), "", DTPL.Rows(introw).Item("ProfitOnSaleOfOtherInvestment"))
                    sprPLAccount_Sheet1.Cells(22, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfitOnCurrencyFluctuation")), "", DTPL.Rows(introw).Item("ProfitOnCurrencyFluctuation"))
                    sprPLAccount_Sheet1.Cells(23, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AgricultureIncome")), "", DTPL.Rows(introw).Item("AgricultureIncome"))
                    ' Same NULL test as for Otheroperating: an all-NULL column skips the detail
                    ' fill for this item.
                    If DTPL.Rows(introw).Item("AnyOtherIncome").ToString <> "" Then
                        FillsprPL1Details("Any other income-PL Account", sprPLDetails2_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(24, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AnyOtherIncome")), "", DTPL.Rows(introw).Item("AnyOtherIncome"))
                    ' Closing stock fills rows 27 to 29 and opening stock rows 33 to 35; rows 30
                    ' to 32 are not written by this method.
                    sprPLAccount_Sheet1.Cells(27, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ClosingStockRawMaterial")), "", DTPL.Rows(introw).Item("ClosingStockRawMaterial"))
                    sprPLAccount_Sheet1.Cells(28, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ClosingStockWork")), "", DTPL.Rows(introw).Item("ClosingStockWork"))
                    sprPLAccount_Sheet1.Cells(29, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ClosingStockFinished")), "", DTPL.Rows(introw).Item("ClosingStockFinished"))
                    sprPLAccount_Sheet1.Cells(33, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("OpeningStockRawMaterial")), "", DTPL.Rows(introw).Item("OpeningStockRawMaterial"))
                    sprPLAccount_Sheet1.Cells(34, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("OpeningStockWork")), "", DTPL.Rows(introw).Item("OpeningStockWork"))
                    sprPLAccount_Sheet1.Cells(35, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("OpeningStockFinished")), "", DTPL.Rows(introw).Item("OpeningStockFinished"))
                    ' Purchases sit alone in row 37, and the duties on purchases follow in rows 39
                    ' to 45.
                    sprPLAccount_Sheet1.Cells(37, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Purchases")), "", DTPL.Rows(introw).Item("Purchases"))
                    sprPLAccount_Sheet1.Cells(39, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("CustomDuty")), "", DTPL.Rows(introw).Item("CustomDuty"))
                    sprPLAccount_Sheet1.Cells(40, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("CounterVailingDuty")), "", DTPL.Rows(introw).Item("CounterVailingDuty"))
                    sprPLAccount_Sheet1.Cells(41, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("SpecialAdditionalDuty")), "", DTPL.Rows(introw).Item("SpecialAdditionalDuty"))
                    sprPLAccount_Sheet1.Cells(42, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("UnionExciseDutyOnPurchase")), "", DTPL.Rows(introw).Item("UnionExciseDutyOnPurchase"))
                    sprPLAccount_Sheet1.Cells(43, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ServiceTaxOnPurchase")), "", DTPL.Rows(introw).Item("ServiceTaxOnPurchase"))
                    sprPLAccount_Sheet1.Cells(44, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("VATOnPurchase")), "", DTPL.Rows(introw).Item("VATOnPurchase"))
                    sprPLAccount_Sheet1.Cells(45, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AnyOtherTaxPaid")), "", DTPL.Rows(introw).Item("AnyOtherTaxPaid"))
                    ' Freight through machinery repairs fill the contiguous rows 47 to 52.
                    sprPLAccount_Sheet1.Cells(47, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Freight")), "", DTPL.Rows(introw).Item("Freight"))
                    sprPLAccount_Sheet1.Cells(48, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Consumption")), "", DTPL.Rows(introw).Item("Consumption"))
                    sprPLAccount_Sheet1.Cells(49, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("PowerAndFuel")), "", DTPL.Rows(introw).Item("PowerAndFuel"))
                    sprPLAccount_Sheet1.Cells(50, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Rents")), "", DTPL.Rows(introw).Item("Rents"))
                    sprPLAccount_Sheet1.Cells(51, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("RepairsToBuilding")), "", DTPL.Rows(introw).Item("RepairsToBuilding"))
                    sprPLAccount_Sheet1.Cells(52, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("RepairsToMachinery")), "", DTPL.Rows(introw).Item("RepairsToMachinery"))
                    ' Employee-cost items fill rows 54 to 63 in the order of the SELECT list.
                    sprPLAccount_Sheet1.Cells(54, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("SalaryAndWages")), "", DTPL.Rows(introw).Item("SalaryAndWages"))
                    sprPLAccount_Sheet1.Cells(55, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Bonus")), "", DTPL.Rows(introw).Item("Bonus"))
                    sprPLAccount_Sheet1.Cells(56, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Reimbursement")), "", DTPL.Rows(introw).Item("Reimbursement"))
                    sprPLAccount_Sheet1.Cells(57, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("LeaveEncashment")), "", DTPL.Rows(introw).Item("LeaveEncashment"))
                    sprPLAccount_Sheet1.Cells(58, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("LeaveTravelBenefit")), "", DTPL.Rows(introw).Item("LeaveTravelBenefit"))
                    sprPLAccount_Sheet1.Cells(59, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ContributionToSuperAnnuation")), "", DTPL.Rows(introw).Item("ContributionToSuperAnnuation"))
                    sprPLAccount_Sheet1.Cells(60, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ContributionToRecgPF")), "", DTPL.Rows(introw).Item("ContributionToRecgPF"))
                    sprPLAccount_Sheet1.Cells(61, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ContributionToGradutyFund")), "", DTPL.Rows(introw).Item("ContributionToGradutyFund"))
                    sprPLAccount_Sheet1.Cells(62, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ContributionToOtherFund")), "", DTPL.Rows(introw).Item("ContributionToOtherFund"))
                    sprPLAccount_Sheet1.Cells(63, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AnyOtherBenefit")), "", DTPL.Rows(introw).Item("AnyOtherBenefit"))
                    ' Insurance items start at row 68. Rows 64 to 67 are left for the AmountIfYes
                    ' pair, which is written near the end of this block.
                    sprPLAccount_Sheet1.Cells(68, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("MedicalInsurance")), "", DTPL.Rows(introw).Item("MedicalInsurance"))
                    sprPLAccount_Sheet1.Cells(69, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("LIP")), "", DTPL.Rows(introw).Item("LIP"))
                    sprPLAccount_Sheet1.Cells(70, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("KeyMansInsurance")), "", DTPL.Rows(introw).Item("KeyMansInsurance"))
                    sprPLAccount_Sheet1.Cells(71, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("OtherInsurance")), "", DTPL.Rows(introw).Item("OtherInsurance"))
                    ' Work expenses through advertisement fill rows 73 to 78.
                    sprPLAccount_Sheet1.Cells(73, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("WorkExpences")), "", DTPL.Rows(introw).Item("WorkExpences"))
                    sprPLAccount_Sheet1.Cells(74, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Entertainment")), "", DTPL.Rows(introw).Item("Entertainment"))
                    sprPLAccount_Sheet1.Cells(75, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Hospitality")), "", DTPL.Rows(introw).Item("Hospitality"))
                    sprPLAccount_Sheet1.Cells(76, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Conference")), "", DTPL.Rows(introw).Item("Conference"))
                    sprPLAccount_Sheet1.Cells(77, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("SalesAndPromotion")), "", DTPL.Rows(introw).Item("SalesAndPromotion"))
                    sprPLAccount_Sheet1.Cells(78, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Advertisement")), "", DTPL.Rows(introw).Item("Advertisement"))
                    ' Commission and royalty pairs go to rows 80 to 81 and 84 to 85; rows 82 and
                    ' 83 are not written here.
                    sprPLAccount_Sheet1.Cells(80, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("CommissionPaid")), "", DTPL.Rows(introw).Item("CommissionPaid"))
                    sprPLAccount_Sheet1.Cells(81, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("CommissionOthers")), "", DTPL.Rows(introw).Item("CommissionOthers"))
                    sprPLAccount_Sheet1.Cells(84, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("RoyaltyPaid")), "", DTPL.Rows(introw).Item("RoyaltyPaid"))
                    sprPLAccount_Sheet1.Cells(85, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("RoyaltyWork")), "", DTPL.Rows(introw).Item("RoyaltyWork"))
                    ' Professional fees use rows 88 and 89, and the travel, hotel and other
                    ' overhead items continue from row 91 to row 101.
                    sprPLAccount_Sheet1.Cells(88, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfesionalPaid")), "", DTPL.Rows(introw).Item("ProfesionalPaid"))
                    sprPLAccount_Sheet1.Cells(89, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfesionalWork")), "", DTPL.Rows(introw).Item("ProfesionalWork"))
                    sprPLAccount_Sheet1.Cells(91, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("HotelBoarding")), "", DTPL.Rows(introw).Item("HotelBoarding"))
                    sprPLAccount_Sheet1.Cells(92, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("TravelingExpences")), "", DTPL.Rows(introw).Item("TravelingExpences"))
                    sprPLAccount_Sheet1.Cells(93, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Foreignexpenses")), "", DTPL.Rows(introw).Item("Foreignexpenses"))
                    sprPLAccount_Sheet1.Cells(94, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ConveyanceExpences")), "", DTPL.Rows(introw).Item("ConveyanceExpences"))
                    sprPLAccount_Sheet1.Cells(95, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("TelephoneExpences")), "", DTPL.Rows(introw).Item("TelephoneExpences"))
                    sprPLAccount_Sheet1.Cells(96, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("GuestHouseExpences")), "", DTPL.Rows(introw).Item("GuestHouseExpences"))
                    sprPLAccount_Sheet1.Cells(97, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ClubExpences")), "", DTPL.Rows(introw).Item("ClubExpences"))
                    sprPLAccount_Sheet1.Cells(98, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("FestivalCelebrationExpences")), "", DTPL.Rows(introw).Item("FestivalCelebrationExpences"))
                    sprPLAccount_Sheet1.Cells(99, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ScholarShip")), "", DTPL.Rows(introw).Item("ScholarShip"))
                    sprPLAccount_Sheet1.Cells(100, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Gift")), "", DTPL.Rows(introw).Item("Gift"))
                    sprPLAccount_Sheet1.Cells(101, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("Donation")), "", DTPL.Rows(introw).Item("Donation"))
                    ' Duties and taxes paid fill rows 103 to 107; audit fee follows at 109.
                    sprPLAccount_Sheet1.Cells(103, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("UnionExciseDutyTaxPaid")), "", DTPL.Rows(introw).Item("UnionExciseDutyTaxPaid"))
                    sprPLAccount_Sheet1.Cells(104, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ServiceTaxPaid")), "", DTPL.Rows(introw).Item("ServiceTaxPaid"))
                    sprPLAccount_Sheet1.Cells(105, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("VATPaid")), "", DTPL.Rows(introw).Item("VATPaid"))
                    sprPLAccount_Sheet1.Cells(106, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("CessPaid")), "", DTPL.Rows(introw).Item("CessPaid"))
                    sprPLAccount_Sheet1.Cells(107, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AnyOtherRatePaid")), "", DTPL.Rows(introw).Item("AnyOtherRatePaid"))
                    sprPLAccount_Sheet1.Cells(109, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AuditFee")), "", DTPL.Rows(introw).Item("AuditFee"))
                    ' The detail sheet for other expenses is filled only when the summed column is
                    ' non-NULL, and before the total is written to row 110.
                    If DTPL.Rows(introw).Item("OtherExpences").ToString <> "" Then
                        FillsprPL1Details("Other Expences-PL Account", sprPLDetails3_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(110, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("OtherExpences")), "", DTPL.Rows(introw).Item("OtherExpences"))
                    ' The bad-debts detail call uses the fourth detail sheet under the same NULL
                    ' rule; the total and its two breakdowns then fill rows 112 to 114.
                    If DTPL.Rows(introw).Item("BadDebts").ToString <> "" Then
                        FillsprPL1Details("Bad debts-PL Account", sprPLDetails4_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(112, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("BadDebts")), "", DTPL.Rows(introw).Item("BadDebts"))
                    sprPLAccount_Sheet1.Cells(113, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("BaddebtsOthersmorethanRsonelakh")), "", DTPL.Rows(introw).Item("BaddebtsOthersmorethanRsonelakh"))
                    sprPLAccount_Sheet1.Cells(114, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("BaddebtsOtherslessthanRsonelakh")), "", DTPL.Rows(introw).Item("BaddebtsOtherslessthanRsonelakh"))
                    ' Provisions go to rows 116 and 117, interest to 120 and 121, and depreciation
                    ' to 123.
                    sprPLAccount_Sheet1.Cells(116, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProvisionForBadDebts")), "", DTPL.Rows(introw).Item("ProvisionForBadDebts"))
                    sprPLAccount_Sheet1.Cells(117, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("OtherProvision")), "", DTPL.Rows(introw).Item("OtherProvision"))
                    sprPLAccount_Sheet1.Cells(120, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("InterestAmount")), "", DTPL.Rows(introw).Item("InterestAmount"))
                    sprPLAccount_Sheet1.Cells(121, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("InterestOthers")), "", DTPL.Rows(introw).Item("InterestOthers"))
                    sprPLAccount_Sheet1.Cells(123, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("DepreciationAmount")), "", DTPL.Rows(introw).Item("DepreciationAmount"))
                    ' Tax provision and deferred-tax figures fill rows 125 and 126; the balance
                    ' brought forward and the transfer to reserves go to rows 128 and 130.
                    sprPLAccount_Sheet1.Cells(125, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProvisionForCurrentTax")), "", DTPL.Rows(introw).Item("ProvisionForCurrentTax"))
                    sprPLAccount_Sheet1.Cells(126, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ProfitForDeferredTax")), "", DTPL.Rows(introw).Item("ProfitForDeferredTax"))
                    sprPLAccount_Sheet1.Cells(128, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("BalanceBFFromPreviousYear")), "", DTPL.Rows(introw).Item("BalanceBFFromPreviousYear"))
                    sprPLAccount_Sheet1.Cells(130, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("TransferToReserveSurplus")), "", DTPL.Rows(introw).Item("TransferToReserveSurplus"))
                    ' In this branch rows 133 to 136 come from FinPLIndOrHUF, so the
                    ' BookAccountDetails totals are not read here.
                    sprPLAccount_Sheet1.Cells(133, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("GrossReceipts")), "", DTPL.Rows(introw).Item("GrossReceipts"))
                    sprPLAccount_Sheet1.Cells(134, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("GrossProfit")), "", DTPL.Rows(introw).Item("GrossProfit"))
                    sprPLAccount_Sheet1.Cells(135, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("ExpencesPY")), "", DTPL.Rows(introw).Item("ExpencesPY"))
                    sprPLAccount_Sheet1.Cells(136, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("NetProfitPY")), "", DTPL.Rows(introw).Item("NetProfitPY"))
                    ' The amount goes to row 66, and the Yes/No flag in row 65 is derived from
                    ' that same total just below.
                    sprPLAccount_Sheet1.Cells(66, RowCount).Text = IIf(IsDBNull(DTPL.Rows(introw).Item("AmountIfYes")), "", DTPL.Rows(introw).Item("AmountIfYes"))
                    ' Val of the total decides the flag. For example, a sum of 2500 gives "Yes". A
                    ' NULL sum gives ToString "" and Val 0, and a zero or negative total also
                    ' gives "No".
                    If Val(DTPL.Rows(introw).Item("AmountIfYes").ToString) > 0 Then
                        sprPLAccount_Sheet1.Cells(65, RowCount).Text = "Yes"
                    Else
                        sprPLAccount_Sheet1.Cells(65, RowCount).Text = "No"
                    End If
                Else
                    ' This fallback reuses the BookAccountDetails summary query by assessment year
                    ' and replaces DTPL with its single aggregated row.
                    strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY.Replace("'", "''") & "' "
                    DTPL = GetTable(strsql)
                    ' The aggregate again returns one row; each NULL sum becomes a blank cell
                    ' rather than 0 in this branch.
                    If DTPL.Rows.Count > 0 Then
                        ' These totals are written one row lower than in the first branch:
                        ' receipts go to 134, profit to 135 and expenses to 136 of column
                        ' RowCount.
                        sprPLAccount_Sheet1.Cells(134, RowCount).Text = IIf(IsDBNull(DTPL.Rows(0).Item("GrossReceipts")), "", DTPL.Rows(0).Item("GrossReceipts"))
                        sprPLAccount_Sheet1.Cells(135, RowCount).Text = IIf(IsDBNull(DTPL.Rows(0).Item("GrossProfit")), "", DTPL.Rows(0).Item("GrossProfit"))
                        sprPLAccount_Sheet1.Cells(136, RowCount).Text = IIf(IsDBNull(DTPL.Rows(0).Item("Expences")), "", DTPL.Rows(0).Item("Expences"))
                    End If
                End If
            End If
        End If
    End Sub
End Class
