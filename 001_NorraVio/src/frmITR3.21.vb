' Fills column 6 of the profit-and-loss grid for the current assessee from summed database
' figures. It first sums book-account details for businesses other than those marked '44ADA
' Details' into rows 148 to 151, then sums the '44ADA Details' businesses into rows 154 to 156. If
' FinPLIndOrHUF holds any row for the financial year, it sums every profit-and-loss column there,
' writes each total into its fixed row, and loads four detail grids through FillsprPL1Details. It
' then adds the FinPLIndOrHUF figures to the values already in rows 148 to 157. The order matters
' because those additions read back cells written by the first two queries; all queries share
' strsql, dt1, intAssesseeNo, strAY and strFY.
Imports System.Data.OleDb
Imports ElvaTec
Imports Microsoft.Office.Interop
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds column colindex of sprPLAccount_Sheet1 from three aggregate queries. It also resets
    ''' and refills the four sprPLDetails grids when FinPLIndOrHUF has rows for strFY.
    ''' </summary>
    Private Sub FillSchedulePL()
        ' Every cell this method writes, reads or adds to is in this single column.
        Dim colindex As Short = 6
        ' The query sums book-account figures for assessment year strAY, limited to business
        ' serial numbers whose Business is not '44ADA Details'. An aggregate with no GROUP BY
        ' returns one row even when nothing matches, with null sums. So Rows.Count is 1 in that
        ' case, and Val of an empty string gives 0.
        strsql = "SELECT sum(TotalTurnOver) as TotalTurnOver,sum(AccountGTO) as AccountGTO, sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and BussSrNo In( select SrNo from BusinessProfessionDetails where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and Business<>'44ADA Details')"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Rows 148 to 151 are zeroed first, so a branch that fills only some of them leaves
            ' the rest at 0. The additions further down then start from 0 rather than from an
            ' earlier load.
            sprPLAccount_Sheet1.Cells(148, colindex).Value = 0
            sprPLAccount_Sheet1.Cells(149, colindex).Value = 0
            sprPLAccount_Sheet1.Cells(150, colindex).Value = 0
            sprPLAccount_Sheet1.Cells(151, colindex).Value = 0
            ' If summed gross receipts are 0 or null, rows 148 to 151 stay at the zeros just
            ' written.
            If Val(dt1.Rows(0)("GrossReceipts").ToString) <> 0 Then
                ' With no total turnover, the whole amount goes into either row 148 or row 149,
                ' never both. For example, AccountGTO 500 and GrossReceipts 500 put 500 in row
                ' 148. AccountGTO 300 and GrossReceipts 500 put 500 in row 149 and leave row 148
                ' at 0.
                If Val(dt1.Rows(0)("TotalTurnOver").ToString) = 0 Then
                    If Val(dt1.Rows(0)("AccountGTO").ToString) = Val(dt1.Rows(0)("GrossReceipts").ToString) Then
                        sprPLAccount_Sheet1.Cells(148, colindex).Value = Val(dt1.Rows(0)("AccountGTO").ToString)
                    Else
                        sprPLAccount_Sheet1.Cells(149, colindex).Value = Val(dt1.Rows(0)("GrossReceipts").ToString)
                    End If
                    ' Gross profit and expenses are copied the same way in both turnover branches.
                    sprPLAccount_Sheet1.Cells(150, colindex).Value = Val(dt1.Rows(0)("GrossProfit").ToString)
                    sprPLAccount_Sheet1.Cells(151, colindex).Value = Val(dt1.Rows(0)("Expences").ToString)
                Else
                    ' With a turnover present, row 148 always takes AccountGTO. Row 149 takes the
                    ' larger of turnover and gross receipts minus AccountGTO.
                    sprPLAccount_Sheet1.Cells(148, colindex).Value = Val(dt1.Rows(0)("AccountGTO").ToString)
                    ' For example, with GTO 300, GrossReceipts 1000 and TotalTurnOver 800, row 149
                    ' = 1000 - 300 = 700. With TotalTurnOver 1200 instead, row 149 = 1200 - 300 =
                    ' 900.
                    If Val(dt1.Rows(0)("TotalTurnOver").ToString) < Val(dt1.Rows(0)("GrossReceipts").ToString) Then
                        sprPLAccount_Sheet1.Cells(149, colindex).Value = Val(dt1.Rows(0)("GrossReceipts").ToString) - Val(dt1.Rows(0)("AccountGTO").ToString)
                    Else
                        sprPLAccount_Sheet1.Cells(149, colindex).Value = Val(dt1.Rows(0)("TotalTurnOver").ToString) - Val(dt1.Rows(0)("AccountGTO").ToString)
                    End If
                    sprPLAccount_Sheet1.Cells(150, colindex).Value = Val(dt1.Rows(0)("GrossProfit").ToString)
                    sprPLAccount_Sheet1.Cells(151, colindex).Value = Val(dt1.Rows(0)("Expences").ToString)
                End If
            End If
        End If
        ' This is the same aggregate restricted to '44ADA Details' businesses, with no turnover
        ' columns. Its sums go straight into rows 154 to 156 with no zeroing step. Because the
        ' aggregate always returns one row, null sums become 0 through Val.
        strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and BussSrNo In( select SrNo from BusinessProfessionDetails where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and Business='44ADA Details')"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' These cells are written as numbers through Value, so the additions at rows 154 to
            ' 156 below can read them back with Val.
            sprPLAccount_Sheet1.Cells(154, colindex).Value = Val(dt1.Rows(0)("GrossReceipts").ToString)
            sprPLAccount_Sheet1.Cells(155, colindex).Value = Val(dt1.Rows(0)("GrossProfit").ToString)
            sprPLAccount_Sheet1.Cells(156, colindex).Value = Val(dt1.Rows(0)("Expences").ToString)
        End If
        ' This counts FinPLIndOrHUF rows for the financial year strFY, not the assessment year
        ' used above. The method runs the long aggregate only when at least one row exists.
        strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        ' Getsqlvalue's result is turned into a string and parsed with Val, so an empty result
        ' counts as 0 and ends the method.
        Dim rws As Short = CShort(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
        ' Leaving here keeps the rows 148 to 156 written above and does not touch the detail grids
        ' or the other account rows.
        If rws <= 0 Then Exit Sub
        ' Every profit-and-loss column of all matching FinPLIndOrHUF rows is summed into one
        ' result row. Each SUM alias matches the column name read below, so renaming a column
        ' means changing both the alias and its dt.Rows(0) lookup.
        strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid,SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid,SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee,SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Setting RowCount to 0 and then 1 clears any rows left from an earlier fill. Each
            ' detail grid then starts with one empty row before FillsprPL1Details may fill it.
            sprPLDetails1_Sheet1.RowCount = 0
            sprPLDetails1_Sheet1.RowCount = 1
            sprPLDetails2_Sheet1.RowCount = 0
            sprPLDetails2_Sheet1.RowCount = 1
            sprPLDetails3_Sheet1.RowCount = 0
            sprPLDetails3_Sheet1.RowCount = 1
            sprPLDetails4_Sheet1.RowCount = 0
            sprPLDetails4_Sheet1.RowCount = 1
            ' Each total is parsed with Val and assigned to Text, so a null sum shows as 0 in the
            ' grid rather than blank.
            sprPLAccount_Sheet1.Cells(3, colindex).Text = Val(dt.Rows(0)("Salesofgoods").ToString)
            sprPLAccount_Sheet1.Cells(4, colindex).Text = Val(dt.Rows(0)("Salesofservices").ToString)
            ' A null sum turns into an empty string through ToString, so the detail grid is loaded
            ' only when some value was stored. A stored total of 0 still triggers the load.
            If dt.Rows(0)("Otheroperating").ToString <> "" Then
                ' The first argument names the detail category, and the second is the grid that
                ' receives its rows.
                FillsprPL1Details("Other operating revenues-PL Account", sprPLDetails1_Sheet1)
            End If
            sprPLAccount_Sheet1.Cells(5, colindex).Text = Val(dt.Rows(0)("Otheroperating").ToString)
            ' Unlike the neighbouring cells, this one is copied without Val, so a null
            ' GrossProfession leaves the cell blank instead of 0.
            sprPLAccount_Sheet1.Cells(7, colindex).Text = dt.Rows(0)("GrossProfession").ToString
            ' Rows 9 to 16 hold duties and taxes on sales, with the GST columns in rows 12 to 15.
            sprPLAccount_Sheet1.Cells(9, colindex).Text = Val(dt.Rows(0)("UnionExciseDuties").ToString)
            sprPLAccount_Sheet1.Cells(10, colindex).Text = Val(dt.Rows(0)("ServiceTax").ToString)
            sprPLAccount_Sheet1.Cells(11, colindex).Text = Val(dt.Rows(0)("VAT").ToString)
            sprPLAccount_Sheet1.Cells(12, colindex).Text = Val(dt.Rows(0)("CGST").ToString)
            sprPLAccount_Sheet1.Cells(13, colindex).Text = Val(dt.Rows(0)("SGST").ToString)
            sprPLAccount_Sheet1.Cells(14, colindex).Text = Val(dt.Rows(0)("IGST").ToString)
            sprPLAccount_Sheet1.Cells(15, colindex).Text = Val(dt.Rows(0)("UGST").ToString)
            sprPLAccount_Sheet1.Cells(16, colindex).Text = Val(dt.Rows(0)("AnyOtherDuty").ToString)
            ' Rows 20 to 29 take the other-income figures, each parsed with Val.
            sprPLAccount_Sheet1.Cells(20, colindex).Text = Val(dt.Rows(0)("Rent").ToString)
            sprPLAccount_Sheet1.Cells(21, colindex).Text = Val(dt.Rows(0)("CommissionOthIncome").ToString)
            sprPLAccount_Sheet1.Cells(22, colindex).Text = Val(dt.Rows(0)("Dividend").ToString)
            sprPLAccount_Sheet1.Cells(23, colindex).Text = Val(dt.Rows(0)("Interest").ToString)
            sprPLAccount_Sheet1.Cells(24, colindex).Text = Val(dt.Rows(0)("ProfitOnSaleOfFixedAsset").ToString)
            sprPLAccount_Sheet1.Cells(25, colindex).Text = Val(dt.Rows(0)("ProfitOnSaleOnInvest").ToString)
            sprPLAccount_Sheet1.Cells(26, colindex).Text = Val(dt.Rows(0)("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLAccount_Sheet1.Cells(27, colindex).Text = Val(dt.Rows(0)("ProfitOnCurrencyFluctuation").ToString)
            sprPLAccount_Sheet1.Cells(28, colindex).Text = Val(dt.Rows(0)("AgricultureIncome").ToString)
            ' This uses the same empty-string check as above, loading the any-other-income detail
            ' grid only when the sum is not null.
            If dt.Rows(0)("AnyOtherIncome").ToString <> "" Then
                FillsprPL1Details("Any other income-PL Account", sprPLDetails2_Sheet1)
            End If
            sprPLAccount_Sheet1.Cells(29, colindex).Text = Val(dt.Rows(0)("AnyOtherIncome").ToString)
            ' Closing stock goes in rows 32 to 34 and opening stock in rows 38 to 40.
            sprPLAccount_Sheet1.Cells(32, colindex).Text = Val(dt.Rows(0)("ClosingStockRawMaterial").ToString)
            sprPLAccount_Sheet1.Cells(33, colindex).Text = Val(dt.Rows(0)("ClosingStockWork").ToString)
            sprPLAccount_Sheet1.Cells(34, colindex).Text = Val(dt.Rows(0)("ClosingStockFinished").ToString)
            sprPLAccount_Sheet1.Cells(38, colindex).Text = Val(dt.Rows(0)("OpeningStockRawMaterial").ToString)
            sprPLAccount_Sheet1.Cells(39, colindex).Text = Val(dt.Rows(0)("OpeningStockWork").ToString)
            sprPLAccount_Sheet1.Cells(40, colindex).Text = Val(dt.Rows(0)("OpeningStockFinished").ToString)
            ' Purchases and the duties and taxes on purchases follow in rows 42 to 54, with
            ' purchase GST in rows 50 to 53.
            sprPLAccount_Sheet1.Cells(42, colindex).Text = Val(dt.Rows(0)("Purchases").ToString)
            sprPLAccount_Sheet1.Cells(44, colindex).Text = Val(dt.Rows(0)("CustomDuty").ToString)
            sprPLAccount_Sheet1.Cells(45, colindex).Text = Val(dt.Rows(0)("CounterVailingDuty").ToString)
            sprPLAccount_Sheet1.Cells(46, colindex).Text = Val(dt.Rows(0)("SpecialAdditionalDuty").ToString)
            sprPLAccount_Sheet1.Cells(47, colindex).Text = Val(dt.Rows(0)("UnionExciseDutyOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(48, colindex).Text = Val(dt.Rows(0)("ServiceTaxOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(49, colindex).Text = Val(dt.Rows(0)("VATOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(50, colindex).Text = Val(dt.Rows(0)("CGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(51, colindex).Text = Val(dt.Rows(0)("SGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(52, colindex).Text = Val(dt.Rows(0)("IGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(53, colindex).Text = Val(dt.Rows(0)("UGSTOnPurchase").ToString)
            sprPLAccount_Sheet1.Cells(54, colindex).Text = Val(dt.Rows(0)("AnyOtherTaxPaid").ToString)
            ' Rows 56 to 61 take freight, consumption, power, rents and repairs.
            sprPLAccount_Sheet1.Cells(56, colindex).Text = Val(dt.Rows(0)("Freight").ToString)
            sprPLAccount_Sheet1.Cells(57, colindex).Text = Val(dt.Rows(0)("Consumption").ToString)
            sprPLAccount_Sheet1.Cells(58, colindex).Text = Val(dt.Rows(0)("PowerAndFuel").ToString)
            sprPLAccount_Sheet1.Cells(59, colindex).Text = Val(dt.Rows(0)("Rents").ToString)
            sprPLAccount_Sheet1.Cells(60, colindex).Text = Val(dt.Rows(0)("RepairsToBuilding").ToString)
            sprPLAccount_Sheet1.Cells(61, colindex).Text = Val(dt.Rows(0)("RepairsToMachinery").ToString)
            ' Employee costs fill rows 63 to 72, and insurance fills rows 77 to 80.
            sprPLAccount_Sheet1.Cells(63, colindex).Text = Val(dt.Rows(0)("SalaryAndWages").ToString)
            sprPLAccount_Sheet1.Cells(64, colindex).Text = Val(dt.Rows(0)("Bonus").ToString)
            sprPLAccount_Sheet1.Cells(65, colindex).Text = Val(dt.Rows(0)("Reimbursement").ToString)
            sprPLAccount_Sheet1.Cells(66, colindex).Text = Val(dt.Rows(0)("LeaveEncashment").ToString)
            sprPLAccount_Sheet1.Cells(67, colindex).Text = Val(dt.Rows(0)("LeaveTravelBenefit").ToString)
            sprPLAccount_Sheet1.Cells(68, colindex).Text = Val(dt.Rows(0)("ContributionToSuperAnnuation").ToString)
            sprPLAccount_Sheet1.Cells(69, colindex).Text = Val(dt.Rows(0)("ContributionToRecgPF").ToString)
            sprPLAccount_Sheet1.Cells(70, colindex).Text = Val(dt.Rows(0)("ContributionToGradutyFund").ToString)
            sprPLAccount_Sheet1.Cells(71, colindex).Text = Val(dt.Rows(0)("ContributionToOtherFund").ToString)
            sprPLAccount_Sheet1.Cells(72, colindex).Text = Val(dt.Rows(0)("AnyOtherBenefit").ToString)
            sprPLAccount_Sheet1.Cells(77, colindex).Text = Val(dt.Rows(0)("MedicalInsurance").ToString)
            sprPLAccount_Sheet1.Cells(78, colindex).Text = Val(dt.Rows(0)("LIP").ToString)
            sprPLAccount_Sheet1.Cells(79, colindex).Text = Val(dt.Rows(0)("KeyMansInsurance").ToString)
            sprPLAccount_Sheet1.Cells(80, colindex).Text = Val(dt.Rows(0)("OtherInsurance").ToString)
            ' Rows 82 to 110 take workmen, entertainment, commission, royalty, professional,
            ' travel and other expense totals. Some rows are skipped between the groups.
            sprPLAccount_Sheet1.Cells(82, colindex).Text = Val(dt.Rows(0)("WorkExpences").ToString)
            sprPLAccount_Sheet1.Cells(83, colindex).Text = Val(dt.Rows(0)("Entertainment").ToString)
            sprPLAccount_Sheet1.Cells(84, colindex).Text = Val(dt.Rows(0)("Hospitality").ToString)
            sprPLAccount_Sheet1.Cells(85, colindex).Text = Val(dt.Rows(0)("Conference").ToString)
            sprPLAccount_Sheet1.Cells(86, colindex).Text = Val(dt.Rows(0)("SalesAndPromotion").ToString)
            sprPLAccount_Sheet1.Cells(87, colindex).Text = Val(dt.Rows(0)("Advertisement").ToString)
            sprPLAccount_Sheet1.Cells(89, colindex).Text = Val(dt.Rows(0)("CommissionPaid").ToString)
            sprPLAccount_Sheet1.Cells(90, colindex).Text = Val(dt.Rows(0)("CommissionOthers").ToString)
            sprPLAccount_Sheet1.Cells(93, colindex).Text = Val(dt.Rows(0)("RoyaltyPaid").ToString)
            sprPLAccount_Sheet1.Cells(94, colindex).Text = Val(dt.Rows(0)("RoyaltyWork").ToString)
            sprPLAccount_Sheet1.Cells(97, colindex).Text = Val(dt.Rows(0)("ProfesionalPaid").ToString)
            sprPLAccount_Sheet1.Cells(98, colindex).Text = Val(dt.Rows(0)("ProfesionalWork").ToString)
            sprPLAccount_Sheet1.Cells(100, colindex).Text = Val(dt.Rows(0)("HotelBoarding").ToString)
            sprPLAccount_Sheet1.Cells(101, colindex).Text = Val(dt.Rows(0)("TravelingExpences").ToString)
            sprPLAccount_Sheet1.Cells(102, colindex).Text = Val(dt.Rows(0)("Foreignexpenses").ToString)
            sprPLAccount_Sheet1.Cells(103, colindex).Text = Val(dt.Rows(0)("ConveyanceExpences").ToString)
            sprPLAccount_Sheet1.Cells(104, colindex).Text = Val(dt.Rows(0)("TelephoneExpences").ToString)
            sprPLAccount_Sheet1.Cells(105, colindex).Text = Val(dt.Rows(0)("GuestHouseExpences").ToString)
            sprPLAccount_Sheet1.Cells(106, colindex).Text = Val(dt.Rows(0)("ClubExpences").ToString)
            sprPLAccount_Sheet1.Cells(107, colindex).Text = Val(dt.Rows(0)("FestivalCelebrationExpences").ToString)
            sprPLAccount_Sheet1.Cells(108, colindex).Text = Val(dt.Rows(0)("ScholarShip").ToString)
            sprPLAccount_Sheet1.Cells(109, colindex).Text = Val(dt.Rows(0)("Gift").ToString)
            sprPLAccount_Sheet1.Cells(110, colindex).Text = Val(dt.Rows(0)("Donation").ToString)
            ' Rows 112 to 120 take rates and taxes paid, with GST paid in rows 116 to 119.
            sprPLAccount_Sheet1.Cells(112, colindex).Text = Val(dt.Rows(0)("UnionExciseDutyTaxPaid").ToString)
            sprPLAccount_Sheet1.Cells(113, colindex).Text = Val(dt.Rows(0)("ServiceTaxPaid").ToString)
            sprPLAccount_Sheet1.Cells(114, colindex).Text = Val(dt.Rows(0)("VATPaid").ToString)
            sprPLAccount_Sheet1.Cells(115, colindex).Text = Val(dt.Rows(0)("CessPaid").ToString)
            sprPLAccount_Sheet1.Cells(116, colindex).Text = Val(dt.Rows(0)("CGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(117, colindex).Text = Val(dt.Rows(0)("SGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(118, colindex).Text = Val(dt.Rows(0)("IGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(119, colindex).Text = Val(dt.Rows(0)("UGSTPaid").ToString)
            sprPLAccount_Sheet1.Cells(120, colindex).Text = Val(dt.Rows(0)("AnyOtherRatePaid").ToString)
            sprPLAccount_Sheet1.Cells(122, colindex).Text = Val(dt.Rows(0)("AuditFee").ToString)
            ' The other-expenses detail grid is loaded only when the summed OtherExpences is not
            ' null.
            If dt.Rows(0)("OtherExpences").ToString <> "" Then
                FillsprPL1Details("Other Expences-PL Account", sprPLDetails3_Sheet1)
            End If
            sprPLAccount_Sheet1.Cells(123, colindex).Text = Val(dt.Rows(0)("OtherExpences").ToString)
            ' The bad-debts detail grid follows the same rule, keyed on the summed BadDebts.
            If dt.Rows(0)("BadDebts").ToString <> "" Then
                FillsprPL1Details("Bad debts-PL Account", sprPLDetails4_Sheet1)
            End If
            sprPLAccount_Sheet1.Cells(125, colindex).Text = Val(dt.Rows(0)("BadDebts").ToString)
            ' Rows 126 and 127 take the two bad-debt splits from their own summed columns, next to
            ' the total in row 125.
            sprPLAccount_Sheet1.Cells(126, colindex).Text = Val(dt.Rows(0)("BaddebtsOthersmorethanRsonelakh").ToString)
            sprPLAccount_Sheet1.Cells(127, colindex).Text = Val(dt.Rows(0)("BaddebtsOtherslessthanRsonelakh").ToString)
            sprPLAccount_Sheet1.Cells(129, colindex).Text = Val(dt.Rows(0)("ProvisionForBadDebts").ToString)
            sprPLAccount_Sheet1.Cells(130, colindex).Text = Val(dt.Rows(0)("OtherProvision").ToString)
            ' Provisions, interest, depreciation, tax provisions and the brought-forward and
            ' reserve figures fill rows 129 to 143.
            sprPLAccount_Sheet1.Cells(133, colindex).Text = Val(dt.Rows(0)("InterestAmount").ToString)
            sprPLAccount_Sheet1.Cells(134, colindex).Text = Val(dt.Rows(0)("InterestOthers").ToString)
            sprPLAccount_Sheet1.Cells(136, colindex).Text = Val(dt.Rows(0)("DepreciationAmount").ToString)
            sprPLAccount_Sheet1.Cells(138, colindex).Text = Val(dt.Rows(0)("ProvisionForCurrentTax").ToString)
            sprPLAccount_Sheet1.Cells(139, colindex).Text = Val(dt.Rows(0)("ProfitForDeferredTax").ToString)
            sprPLAccount_Sheet1.Cells(141, colindex).Text = Val(dt.Rows(0)("BalanceBFFromPreviousYear").ToString)
            sprPLAccount_Sheet1.Cells(143, colindex).Text = Val(dt.Rows(0)("TransferToReserveSurplus").ToString)

            ' Rows 148 to 157 accumulate instead of being overwritten. Each cell's current Value,
            ' from the book-account queries or 0, is parsed with Val and the FinPLIndOrHUF sum is
            ' added to it. For example, 500 already in row 148 plus a GrossReceiptsAcc of 200
            ' gives 700.
            sprPLAccount_Sheet1.Cells(148, colindex).Text = Val(sprPLAccount_Sheet1.Cells(148, colindex).Value) + Val(dt.Rows(0)("GrossReceiptsAcc").ToString)
            sprPLAccount_Sheet1.Cells(149, colindex).Text = Val(sprPLAccount_Sheet1.Cells(149, colindex).Value) + Val(dt.Rows(0)("GrossReceiptsOth").ToString)
            sprPLAccount_Sheet1.Cells(150, colindex).Text = Val(sprPLAccount_Sheet1.Cells(150, colindex).Value) + Val(dt.Rows(0)("GrossProfit").ToString)
            sprPLAccount_Sheet1.Cells(151, colindex).Text = Val(sprPLAccount_Sheet1.Cells(151, colindex).Value) + Val(dt.Rows(0)("ExpencesPY").ToString)
            ' Neither book-account query writes rows 152 or 157, so these two additions build on
            ' whatever value those cells already hold.
            sprPLAccount_Sheet1.Cells(152, colindex).Text = Val(sprPLAccount_Sheet1.Cells(152, colindex).Value) + Val(dt.Rows(0)("NetProfitPY").ToString)
            ' Rows 154 to 156 add the profession figures onto the '44ADA Details' sums written
            ' after the second query.
            sprPLAccount_Sheet1.Cells(154, colindex).Text = Val(sprPLAccount_Sheet1.Cells(154, colindex).Value) + Val(dt.Rows(0)("GrossReceiptsProfession").ToString)
            sprPLAccount_Sheet1.Cells(155, colindex).Text = Val(sprPLAccount_Sheet1.Cells(155, colindex).Value) + Val(dt.Rows(0)("GrossProfitProfession").ToString)
            sprPLAccount_Sheet1.Cells(156, colindex).Text = Val(sprPLAccount_Sheet1.Cells(156, colindex).Value) + Val(dt.Rows(0)("ExpencesPYProfession").ToString)
            sprPLAccount_Sheet1.Cells(157, colindex).Text = Val(sprPLAccount_Sheet1.Cells(157, colindex).Value) + Val(dt.Rows(0)("NetProfitPYProfession").ToString)

            ' Row 75 gets the raw AmountIfYes text, so a null sum shows blank here even though row
            ' 74 is still set.
            sprPLAccount_Sheet1.Cells(75, colindex).Text = dt.Rows(0)("AmountIfYes").ToString
            ' Row 74 is derived from the amount: any positive total gives "Yes", and 0, a negative
            ' value or null gives "No". For example, AmountIfYes 2500 gives "Yes", and an empty
            ' sum gives "No".
            If Val(dt.Rows(0)("AmountIfYes").ToString) > 0 Then
                sprPLAccount_Sheet1.Cells(74, colindex).Text = "Yes"
            Else
                sprPLAccount_Sheet1.Cells(74, colindex).Text = "No"
            End If

        End If
    End Sub

End Class
