' Fills the manufacturing, trading and profit-and-loss grids of the ITR-5 form from the current
' assessee's saved business records, and loads the itemised tables behind several of their lines.
' FillSchedulePL first zeroes the presumptive-income rows of the P&L sheet and sets them from
' per-business book-account details for the assessment year. It then sums every FinPLFirm row for
' the financial year into one row, copies those totals into column 6 of the three sheets, and adds
' the presumptive totals onto what the first pass wrote. Detail tables are cleared, then refilled
' only for lines whose totals call for them, and the three sheets' change handlers run at the end.
' The method relies on form-level state set before the call: intAssesseeNo, strAY, strFY, the
' shared strsql and dt1 holders, and the Connect data helper.
Option Strict Off
Option Explicit On

Imports BackupAndRestore
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model


Imports System.Math

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads two sources in a fixed order: book-account details keyed by AY, then FinPLFirm totals
    ''' keyed by FY. The second pass adds to cells the first pass set, so the two passes must stay
    ''' in this order. Every amount goes through Val, so a null or empty database value becomes 0
    ''' instead of raising an error.
    ''' </summary>
    Private Sub FillSchedulePL()

        Dim i As Short
        Dim RsBAD As DataTable
        Dim Colindex As Short
        ' Every figure is written to column 6. Column 5 of the same rows holds the Tag text that
        ' the detail tables below use as their Description.
        Colindex = 6

        ' Reset the presumptive-income rows first. The loop below writes only the rows matching a
        ' business type it finds, and the final section adds FinPLFirm totals onto these cells.
        ' Without the reset, a value left from an earlier load would be carried into the sum.
        sprPLAccount_Sheet1.Cells(109, Colindex).Value = 0 'Group1 Receipt SOG
        sprPLAccount_Sheet1.Cells(110, Colindex).Value = 0 'Group1 Receipt SOS
        sprPLAccount_Sheet1.Cells(113, Colindex).Value = 0 'Deemed Profits @ 6%
        sprPLAccount_Sheet1.Cells(114, Colindex).Value = 0 'Deemed Profits @ 8%
        sprPLAccount_Sheet1.Cells(115, Colindex).Value = 0 'Any Other Deemed Profits
        sprPLAccount_Sheet1.Cells(117, Colindex).Value = 0 'Group2-Total Receipts Sec 44ADA
        sprPLAccount_Sheet1.Cells(118, Colindex).Value = 0 'Deemed Profit Claimed 50 % Sec 44ADA
        sprPLAccount_Sheet1.Cells(119, Colindex).Value = 0 'Any other deemed profit 50% Sec 44ADA

        sprPLAccount_Sheet1.Cells(122, Colindex).Value = 0 '3.A. Gross receipts (as per Section 44AE), if assessee availing presumptive income scheme under section 44AE in respect of one or

        sprPLAccount_Sheet1.Cells(123, Colindex).Value = 0

        sprPLAccount_Sheet1.Cells(124, Colindex).Value = 0 '3.B. Gross profit (as per Section 44AE), if assessee following books based presumptive income scheme under section 44AE.
        sprPLAccount_Sheet1.Cells(125, Colindex).Value = 0

        ' Rows 126, 127, 128 and 133 are only reset here; nothing later in this method writes
        ' them.
        sprPLAccount_Sheet1.Cells(126, Colindex).Value = 0
        sprPLAccount_Sheet1.Cells(127, Colindex).Value = 0

        sprPLAccount_Sheet1.Cells(128, Colindex).Value = 0 '3.C.Total Carried to profit for Schedule BP
        sprPLAccount_Sheet1.Cells(129, Colindex).Value = 0
        sprPLAccount_Sheet1.Cells(130, Colindex).Value = 0
        sprPLAccount_Sheet1.Cells(131, Colindex).Value = 0
        sprPLAccount_Sheet1.Cells(132, Colindex).Value = 0
        sprPLAccount_Sheet1.Cells(133, Colindex).Value = 0

        sprPLAccount_Sheet1.Cells(136, Colindex).Value = 0 '5.A. Gross receipts (as per Section 44AE), if assessee availing presumptive income scheme under section 44AE in respect of any one or
        sprPLAccount_Sheet1.Cells(137, Colindex).Value = 0 '5.B. Gross profit (as per Section 44AE), if assessee following books based presumptive income scheme under section 44AE.
        sprPLAccount_Sheet1.Cells(138, Colindex).Value = 0


        ' Joins each book-account entry to its business record on assessee, AY and serial number,
        ' so one row comes back per business of this assessee for the assessment year.
        strsql = "Select B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo  where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" & strAY & "' and A.AssesseeNo=" & intAssesseeNo.ToString & " "
        ' RsBAD is reused later for the aggregate result, replacing this table once the loop below
        ' has finished with it.
        RsBAD = Connect.GetTable(strsql)
        ' Each case assigns rather than adds, so when two businesses share a type, the later row's
        ' figures replace the earlier ones.
        For i = 0 To RsBAD.Rows.Count - 1
            ' The business label is upper-cased before matching, so the case of the stored text
            ' does not matter. The AuditSection match in the Case Else branch is exact, including
            ' case.
            Select Case UCase(RsBAD.Rows(i)("Business").ToString)
                Case "44AD DETAILS"
                    sprPLAccount_Sheet1.Cells(109, Colindex).Value = Val(RsBAD.Rows(i)("AccountGTO").ToString) 'Group1 Receipt SOG
                    ' Row 110 is the larger of TotalTurnOver and GrossReceipts, less the
                    ' AccountGTO already put in row 109. For example, TotalTurnOver 900000,
                    ' GrossReceipts 1000000 and AccountGTO 400000 give 1000000 - 400000 = 600000.
                    ' When the two are equal, the Else branch gives the same result.
                    If Val(RsBAD.Rows(i)("TotalTurnOver").ToString) < Val(RsBAD.Rows(i)("GrossReceipts").ToString) Then
                        sprPLAccount_Sheet1.Cells(110, Colindex).Value = Val(RsBAD.Rows(i)("GrossReceipts").ToString) - Val(RsBAD.Rows(i)("AccountGTO").ToString) 'Group1 Receipt SOS
                    Else
                        sprPLAccount_Sheet1.Cells(110, Colindex).Value = Val(RsBAD.Rows(i)("TotalTurnOver").ToString) - Val(RsBAD.Rows(i)("AccountGTO").ToString) 'Group1 Receipt SOS
                    End If
                    ' Row 113 takes the larger of Account6per and GTO6PerAbove; a tie falls to the
                    ' Else branch, which writes the same number. Row 114 below follows the same
                    ' rule with DeemedProfit and GTO8PerAbove: 40000 against 35000 keeps 40000.
                    If Val(RsBAD.Rows(i)("Account6per").ToString) > Val(RsBAD.Rows(i)("GTO6PerAbove").ToString) Then
                        sprPLAccount_Sheet1.Cells(113, Colindex).Value = Val(RsBAD.Rows(i)("Account6per").ToString) 'Deemed Profits @ 6%
                    Else
                        sprPLAccount_Sheet1.Cells(113, Colindex).Value = Val(RsBAD.Rows(i)("GTO6PerAbove").ToString) 'Deemed Profits @ 6%
                    End If
                    If Val(RsBAD.Rows(i)("DeemedProfit").ToString) > Val(RsBAD.Rows(i)("GTO8PerAbove").ToString) Then
                        sprPLAccount_Sheet1.Cells(114, Colindex).Value = Val(RsBAD.Rows(i)("DeemedProfit").ToString) 'Deemed Profits @ 8%
                    Else
                        sprPLAccount_Sheet1.Cells(114, Colindex).Value = Val(RsBAD.Rows(i)("GTO8PerAbove").ToString) 'Deemed Profits @ 8%
                    End If
                ' For 44ADA rows, only receipts (row 117) and the larger of DeemedProfit and
                ' NetProfit44AD (row 118) are filled. Row 119 stays at the 0 set above.
                Case "44ADA DETAILS"

                    sprPLAccount_Sheet1.Cells(117, Colindex).Value = Val(RsBAD.Rows(i)("TotalTurnOver").ToString) 'Group2-Total Receipts Sec 44ADA

                    If Val(RsBAD.Rows(i)("DeemedProfit").ToString) > Val(RsBAD.Rows(i)("NetProfit44AD").ToString) Then
                        ' This column name differs only in case from the one tested above. DataRow
                        ' lookup by name falls back to a case-insensitive match, so both read the
                        ' same field.
                        sprPLAccount_Sheet1.Cells(118, Colindex).Value = Val(RsBAD.Rows(i)("Deemedprofit").ToString) 'Deemed Profit Claimed 50 % Sec 44ADA
                    Else
                        sprPLAccount_Sheet1.Cells(118, Colindex).Value = Val(RsBAD.Rows(i)("NetProfit44AD").ToString) 'Deemed Profit Claimed 50 % Sec 44ADA
                    End If
                ' 44AE entries are matched so they do not fall into Case Else, but nothing is
                ' written for them here. Rows 136 to 138 get their values only from the FinPLFirm
                ' totals later.
                Case "44AE DETAILS"

                Case Else
                    ' Any other business type is routed by its audit section. A business splits
                    ' gross receipts into the account-payee part (row 122) and the rest (row 123);
                    ' a profession does the same in rows 129 and 130. Any other audit section
                    ' leaves these rows at zero.
                    Select Case RsBAD.Rows(i)("AuditSection").ToString
                        Case "Business not u/s 44AD"
                            sprPLAccount_Sheet1.Cells(122, Colindex).Value = Val(RsBAD.Rows(i)("GrossReceiptsacPayee").ToString)

                            ' The second row is GrossReceipts minus the account-payee part: 800000
                            ' in total with 500000 account-payee gives 300000. No floor is
                            ' applied, so a larger account-payee figure yields a negative value.
                            sprPLAccount_Sheet1.Cells(123, Colindex).Value = Val(RsBAD.Rows(i)("GrossReceipts").ToString) - Val(RsBAD.Rows(i)("GrossReceiptsacPayee").ToString)

                            sprPLAccount_Sheet1.Cells(124, Colindex).Value = Val(RsBAD.Rows(i)("GrossProfit").ToString)
                            sprPLAccount_Sheet1.Cells(125, Colindex).Value = Val(RsBAD.Rows(i)("Expences").ToString)

                        Case "Profession not u/s 44ADA"
                            ' The profession branch mirrors the business branch seven rows further
                            ' down: account-payee receipts, other receipts, gross profit and
                            ' expenses in rows 129 to 132.
                            sprPLAccount_Sheet1.Cells(129, Colindex).Value = Val(RsBAD.Rows(i)("GrossReceiptsacPayee").ToString)

                            sprPLAccount_Sheet1.Cells(130, Colindex).Value = Val(RsBAD.Rows(i)("GrossReceipts").ToString) - Val(RsBAD.Rows(i)("GrossReceiptsacPayee").ToString)

                            sprPLAccount_Sheet1.Cells(131, Colindex).Value = Val(RsBAD.Rows(i)("GrossProfit").ToString)
                            sprPLAccount_Sheet1.Cells(132, Colindex).Value = Val(RsBAD.Rows(i)("Expences").ToString)
                        Case Else
                    End Select


            End Select
        Next

        ' Counts FinPLFirm rows for the financial year; this and the queries after it filter on
        ' FY, while the join above filters on AY. The result is converted through its string form
        ' with Val, so an empty result becomes 0.
        strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        Dim CountPL As Int16 = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        ' With no P&L records, the method stops after running the three sheet change handlers, so
        ' the presumptive rows set from book details still reach them. The Clear calls further
        ' down are not reached on this path, so the detail tables keep their previous contents.
        If CountPL <= 0 Then
            sprManu_Ac_Ind_Change(Nothing, Nothing)
            sprTrading_Change(Nothing, Nothing)
            sprPLAccount_Change(Nothing, Nothing)
            Exit Sub
        End If
        ' SUM with no GROUP BY folds every business's FinPLFirm row for the year into one row. A
        ' column that is null in every row sums to null, which ToString turns into an empty string
        ' and Val into 0.
        strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, " +
           "SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, " +
           "SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, " +
           "SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, " +
           "SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, SUM(RawMaterialCS) AS RawMaterialCS," +
           "SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, " +
           "SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, " +
           "SUM(SplAdditionalDuty) AS SplAdditionalDuty,SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, " +
           "SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight,SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, " +
           "SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery,SUM(SalariesAndWages) AS SalariesAndWages, " +
           "SUM(Bonus) AS Bonus, SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, " +
           "SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, SUM(ContProvidentFund) AS ContProvidentFund, " +
           "SUM(ContGratuityFund) AS ContGratuityFund,SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, SUM(MedicalInsurance) AS MedicalInsurance, " +
           "SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, " +
           "SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, " +
           "SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp,SUM(CommissionOther) AS CommissionOther, " +
           "SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, " +
           "SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, " +
           "SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, " +
           "SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, " +
           "SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore," +
           "SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp," +
           "SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, SUM(DeferredTaxProvision) AS DeferredTaxProvision," +
           "SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(SalaryRenumeration) AS SalaryRenumeration," +
           "SUM(InterestAmountInindia) AS InterestAmountInindia , SUM(InterestOthersInIndia) AS InterestOthersInIndia,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, SUM(GrossReceiptsOth) AS GrossReceiptsOth, " +
           "SUM(GrossExpenses) AS GrossExpenses,sum(GrossProfit) as GrossProfit, SUM(NetProfit) AS NetProfit,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid," +
           "SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid," +
           "sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(GrossProfession) as GrossProfession, sum(ExpencesPYProfession) as ExpencesPYProfession," +
           "sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward," +
           "sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages," +
           "sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel," +
           "sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe," +
           "sum(PL_44AD_acgr) as PL_44AD_acgr ,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per," +
           "sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac," +
           "sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV" +
           " FROM FinPLFirm WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString & "'"

        RsBAD = Connect.GetTable(strsql)
        ' The aggregate query yields one row, and this check keeps the Rows(0) reads below from
        ' running when the returned table is empty.
        If RsBAD.Rows.Count > 0 Then
            ' Manufacturing account: opening stocks, direct costs, factory overheads, then closing
            ' stocks of raw materials and work-in-progress. Finished-goods stocks go to the
            ' trading sheet instead.
            sprManuAc_Sheet1.Cells(1, Colindex).Value = Val(RsBAD.Rows(0)("RawMaterialOS").ToString.ToString) 'Stock at the beginning of the year - Raw Materials
            sprManuAc_Sheet1.Cells(2, Colindex).Value = Val(RsBAD.Rows(0)("WorkInProgressOS").ToString) 'Stock at the beginning of the year - work-in-progress

            sprManuAc_Sheet1.Cells(4, Colindex).Value = Val(RsBAD.Rows(0)("manu_Purchase").ToString) '1. Purchases
            sprManuAc_Sheet1.Cells(5, Colindex).Value = Val(RsBAD.Rows(0)("manu_DirectWages").ToString) '2. Direct Wages

            sprManuAc_Sheet1.Cells(7, Colindex).Value = Val(RsBAD.Rows(0)("manu_Carriageinward").ToString) '4. Carriage inward
            sprManuAc_Sheet1.Cells(8, Colindex).Value = Val(RsBAD.Rows(0)("manu_Power").ToString) '5. Power
            sprManuAc_Sheet1.Cells(9, Colindex).Value = Val(RsBAD.Rows(0)("manu_OtherDirect").ToString) '6. Other Direct

            sprManuAc_Sheet1.Cells(12, Colindex).Value = Val(RsBAD.Rows(0)("manu_Indirectwages").ToString) '9. Indirect wages
            sprManuAc_Sheet1.Cells(13, Colindex).Value = Val(RsBAD.Rows(0)("manu_FactoryRent").ToString) '10. factory rent
            sprManuAc_Sheet1.Cells(14, Colindex).Value = Val(RsBAD.Rows(0)("manu_FactoryInsu").ToString) '11. factory Insurance
            sprManuAc_Sheet1.Cells(15, Colindex).Value = Val(RsBAD.Rows(0)("manu_FactoryFuel").ToString) '12. factory FuelConsu
            sprManuAc_Sheet1.Cells(16, Colindex).Value = Val(RsBAD.Rows(0)("manu_FactoryGen").ToString) '13. factory General Expense
            sprManuAc_Sheet1.Cells(17, Colindex).Value = Val(RsBAD.Rows(0)("manu_Depreciation").ToString) '14. Depreciation of plant and machinery and work in progress

            sprManuAc_Sheet1.Cells(21, Colindex).Value = Val(RsBAD.Rows(0)("RawMaterialCS").ToString) 'Stock at the end of the year - Raw Materials
            sprManuAc_Sheet1.Cells(22, Colindex).Value = Val(RsBAD.Rows(0)("WorkInProgressCS").ToString) 'Stock at the end of the year - work-in-progress


            ' Trading sheet revenue lines come first, followed by taxes deducted, stocks,
            ' purchases and direct expenses, all in column 6.
            sprTrading_Sheet1.Cells(2, Colindex).Value = Val(RsBAD.Rows(0)("SaleOfGoods").ToString) '1.a. Sale of Goods
            sprTrading_Sheet1.Cells(3, Colindex).Value = Val(RsBAD.Rows(0)("SaleOfService").ToString)
            sprTrading_Sheet1.Cells(4, Colindex).Value = Val(RsBAD.Rows(0)("OtherOperatingRevenue").ToString)

            'Load Other operating revenues
            dtPL_TR_OOR.Clear()
            ' Each detail table is cleared before its check, so it ends up empty when the total is
            ' zero rather than holding rows from an earlier load. Items come from FinAmountDetails
            ' under a fixed Header text, limited to business names that have a FinPLFirm row for
            ' the same year. Items of businesses without a P&L record for that year are therefore
            ' left out.
            If Val(RsBAD.Rows(0)("OtherOperatingRevenue").ToString) <> 0 Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"
                dt1 = New System.Data.DataTable
                dt1 = Connect.GetTable(strsql)
                Dim dr As DataRow
                ' One row per stored item. Description comes from the Tag of row 4's label cell in
                ' column 5, Col1 holds the item text, and Col2 holds its amount through Val, so a
                ' blank amount becomes 0. ITRType marks each row as ITR-5.
                For intM = 0 To dt1.Rows.Count - 1
                    dr = dtPL_TR_OOR.NewRow
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("Description") = sprTrading_Sheet1.Cells(4, 5).Tag
                    dr("Col1") = dt1.Rows(intM)("Discription").ToString
                    dr("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    dr("ITRType") = "ITR-5"
                    dtPL_TR_OOR.Rows.Add(dr)
                Next
            End If

            sprTrading_Sheet1.Cells(6, Colindex).Value = Val(RsBAD.Rows(0)("GrossProfession").ToString) 'A. Gross Profit from Profession
            sprTrading_Sheet1.Cells(8, Colindex).Value = Val(RsBAD.Rows(0)("UnionExciseDuty").ToString) 'B. less :Union Excise Duty
            sprTrading_Sheet1.Cells(9, Colindex).Value = Val(RsBAD.Rows(0)("ServiceTax").ToString) 'e. less :Service Tax
            sprTrading_Sheet1.Cells(10, Colindex).Value = Val(RsBAD.Rows(0)("VATSalesTax").ToString) 'D, Less :Sales Tax/VAT
            sprTrading_Sheet1.Cells(11, Colindex).Value = Val(RsBAD.Rows(0)("CGST").ToString)
            sprTrading_Sheet1.Cells(12, Colindex).Value = Val(RsBAD.Rows(0)("SGST").ToString)
            sprTrading_Sheet1.Cells(13, Colindex).Value = Val(RsBAD.Rows(0)("IGST").ToString)
            sprTrading_Sheet1.Cells(14, Colindex).Value = Val(RsBAD.Rows(0)("UGST").ToString)
            sprTrading_Sheet1.Cells(15, Colindex).Value = Val(RsBAD.Rows(0)("AnyOtherTax").ToString) 'd. Less :Any Other Tax (Specify)

            ' Closing stock goes in row 18 and opening stock in row 20, both from the
            ' finished-goods columns. Raw material and work-in-progress stocks were placed on the
            ' manufacturing sheet above.
            sprTrading_Sheet1.Cells(18, Colindex).Value = Val(RsBAD.Rows(0)("FinishedGoodsCS").ToString) '5. Closing Stock
            sprTrading_Sheet1.Cells(20, Colindex).Value = Val(RsBAD.Rows(0)("FinishedGoodsOS").ToString) '6. Opening Stock

            sprTrading_Sheet1.Cells(21, Colindex).Value = Val(RsBAD.Rows(0)("Purchases").ToString) '7. Purchases

            sprTrading_Sheet1.Cells(23, Colindex).Value = Val(RsBAD.Rows(0)("tra_Carriageinward").ToString) '10. Carriage inward
            sprTrading_Sheet1.Cells(24, Colindex).Value = Val(RsBAD.Rows(0)("tra_power").ToString) '11. power consumption
            sprTrading_Sheet1.Cells(25, Colindex).Value = Val(RsBAD.Rows(0)("tra_otherExpe").ToString) '12. Other Expense
            'Load Other Direct Exp
            dtPL_TR_ODE.Clear()
            ' Same pattern for other direct expenses: the check uses the amount's value, and row
            ' 25's column 5 Tag becomes the Description.
            If Val(RsBAD.Rows(0)("tra_otherExpe").ToString) <> 0 Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"
                dt1 = New System.Data.DataTable
                dt1 = Connect.GetTable(strsql)
                Dim dr As DataRow
                For intM = 0 To dt1.Rows.Count - 1
                    dr = dtPL_TR_ODE.NewRow
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("Description") = sprTrading_Sheet1.Cells(25, 5).Tag
                    dr("Col1") = dt1.Rows(intM)("Discription").ToString
                    dr("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    dr("ITRType") = "ITR-5"
                    dtPL_TR_ODE.Rows.Add(dr)
                Next
            End If

            ' Duties and taxes added on purchases take one row each from 28 to 38: customs,
            ' countervailing and special additional duty, then purchase-side excise, service tax,
            ' VAT, the four GST columns and any other tax.
            sprTrading_Sheet1.Cells(28, Colindex).Value = Val(RsBAD.Rows(0)("CustomDuty").ToString) '15. Add: Custom Duty
            sprTrading_Sheet1.Cells(29, Colindex).Value = Val(RsBAD.Rows(0)("CounterVailingDuty").ToString) '16. Add: Counter Vailing Duty
            sprTrading_Sheet1.Cells(30, Colindex).Value = Val(RsBAD.Rows(0)("SplAdditionalDuty").ToString) '17. Add: Spl Additional Duty

            sprTrading_Sheet1.Cells(31, Colindex).Value = Val(RsBAD.Rows(0)("UnionExciseDutyDT").ToString) 'Union Excise Duty
            sprTrading_Sheet1.Cells(32, Colindex).Value = Val(RsBAD.Rows(0)("ServiceTaxDT").ToString) 'Service Tax
            sprTrading_Sheet1.Cells(33, Colindex).Value = Val(RsBAD.Rows(0)("VatSalesTaxDT").ToString) 'VAT
            sprTrading_Sheet1.Cells(34, Colindex).Value = Val(RsBAD.Rows(0)("CGSTOnPurchase").ToString)
            sprTrading_Sheet1.Cells(35, Colindex).Value = Val(RsBAD.Rows(0)("SGSTOnPurchase").ToString)
            sprTrading_Sheet1.Cells(36, Colindex).Value = Val(RsBAD.Rows(0)("IGSTOnPurchase").ToString)
            sprTrading_Sheet1.Cells(37, Colindex).Value = Val(RsBAD.Rows(0)("UGSTOnPurchase").ToString)

            sprTrading_Sheet1.Cells(38, Colindex).Value = Val(RsBAD.Rows(0)("AnyOtherTaxDT").ToString) 'd. Any Other Tax (Specify)

            ' P&L lines are written through Text rather than Value. With Option Strict Off, the
            ' Double from Val is converted to its string form before assignment.
            sprPLAccount_Sheet1.Cells(2, Colindex).Text = Val(RsBAD.Rows(0)("RentOI").ToString) '2. Rent
            sprPLAccount_Sheet1.Cells(3, Colindex).Text = Val(RsBAD.Rows(0)("CommissionOI").ToString) '3. Commission, brokerage or agency
            sprPLAccount_Sheet1.Cells(4, Colindex).Text = Val(RsBAD.Rows(0)("DividendOI").ToString) '4. Dividend
            sprPLAccount_Sheet1.Cells(5, Colindex).Text = Val(RsBAD.Rows(0)("InterestOI").ToString) '5. Interest
            sprPLAccount_Sheet1.Cells(6, Colindex).Text = Val(RsBAD.Rows(0)("ProfitOnFixdAssetOI").ToString) '6. Net gain/ profit on sale of fixed assets
            sprPLAccount_Sheet1.Cells(7, Colindex).Text = Val(RsBAD.Rows(0)("ProfitOnSaleOfInvestmentOI").ToString) '7. Net gain/ profit on sale of investment
            sprPLAccount_Sheet1.Cells(8, Colindex).Text = Val(RsBAD.Rows(0)("ProfitOnSaleOfOtherInvestmentOI").ToString) '8. Net gain/ profit on sale of investment other
            sprPLAccount_Sheet1.Cells(9, Colindex).Text = Val(RsBAD.Rows(0)("ProfitOnCurrFluctationOI").ToString) '9. Profit on foreign currency fluctuation
            sprPLAccount_Sheet1.Cells(10, Colindex).Text = Val(RsBAD.Rows(0)("Inv_FMV").ToString) '10.Any income
            sprPLAccount_Sheet1.Cells(11, Colindex).Text = Val(RsBAD.Rows(0)("ProfitOnAgriIncome").ToString) '11. Profit on Agriculture income
            sprPLAccount_Sheet1.Cells(12, Colindex).Text = Val(RsBAD.Rows(0)("ProfitOnAnyOtherIncome").ToString) '12. Profit on any other income chargeable to tax (please specify)

            'Load Any Other Income chargeable
            dtPL_AOI.Clear()
            ' Unlike the revenue and direct-expense blocks, this test is on the text of the sum
            ' rather than its value. The detail query runs whenever at least one business has a
            ' non-null amount, even if the total is 0, and is skipped only when the column is null
            ' in every row.
            If CStr(RsBAD.Rows(0)("ProfitOnAnyOtherIncome").ToString) <> "" Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"
                dt1 = New System.Data.DataTable
                dt1 = Connect.GetTable(strsql)
                Dim dr As DataRow
                For intM = 0 To dt1.Rows.Count - 1
                    dr = dtPL_AOI.NewRow
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("Description") = sprPLAccount_Sheet1.Cells(12, 5).Tag
                    dr("Col1") = dt1.Rows(intM)("Discription").ToString
                    dr("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    dr("ITRType") = "ITR-5"
                    dtPL_AOI.Rows.Add(dr)
                Next
            End If

            ' Expense lines follow the sheet layout and skip rows such as 21, 32, 35 and 40, which
            ' this method leaves as they are.
            sprPLAccount_Sheet1.Cells(15, Colindex).Text = Val(RsBAD.Rows(0)("Freight").ToString) 'Freight
            sprPLAccount_Sheet1.Cells(16, Colindex).Text = Val(RsBAD.Rows(0)("ConsumptionToStores").ToString) 'Consumption of Stores and Spare parts
            sprPLAccount_Sheet1.Cells(17, Colindex).Text = Val(RsBAD.Rows(0)("PowerAndFuels").ToString) 'Power and Fuels
            sprPLAccount_Sheet1.Cells(18, Colindex).Text = Val(RsBAD.Rows(0)("Rent").ToString) 'Rent
            sprPLAccount_Sheet1.Cells(19, Colindex).Text = Val(RsBAD.Rows(0)("RepairToBuilding").ToString) 'Repair To Building
            sprPLAccount_Sheet1.Cells(20, Colindex).Text = Val(RsBAD.Rows(0)("RepairToMachinery").ToString) 'Repair To Machinery


            sprPLAccount_Sheet1.Cells(22, Colindex).Text = Val(RsBAD.Rows(0)("SalariesAndWages").ToString) 'SalariesAndWages
            sprPLAccount_Sheet1.Cells(23, Colindex).Text = Val(RsBAD.Rows(0)("Bonus").ToString) 'Bonus
            sprPLAccount_Sheet1.Cells(24, Colindex).Text = Val(RsBAD.Rows(0)("ReimbursementOfMedicalExpense").ToString) 'ReimbursementOfMedicalExpense
            sprPLAccount_Sheet1.Cells(25, Colindex).Text = Val(RsBAD.Rows(0)("LeaveEncashment").ToString) 'Leave Encashment
            sprPLAccount_Sheet1.Cells(26, Colindex).Text = Val(RsBAD.Rows(0)("LeaveTravelBenefit").ToString) 'Leave Travel Benefit
            sprPLAccount_Sheet1.Cells(27, Colindex).Text = Val(RsBAD.Rows(0)("ContSupernnuationFund").ToString) 'ContSupernnuationFund
            sprPLAccount_Sheet1.Cells(28, Colindex).Text = Val(RsBAD.Rows(0)("ContProvidentFund").ToString) 'ContProvidentFund
            sprPLAccount_Sheet1.Cells(29, Colindex).Text = Val(RsBAD.Rows(0)("ContGratuityFund").ToString) 'ContGratuityFund
            sprPLAccount_Sheet1.Cells(30, Colindex).Text = Val(RsBAD.Rows(0)("ContOtherFund").ToString) 'ContOtherFund
            sprPLAccount_Sheet1.Cells(31, Colindex).Text = Val(RsBAD.Rows(0)("AnyOtherBenefitToEmp").ToString) 'AnyOtherBenefitToEmp

            ' Row 34 receives the summed amount as raw text, without Val, so a null sum shows as
            ' an empty cell. Row 33 is set to Yes when that sum is above zero, and to No
            ' otherwise, including when it is empty or negative.
            sprPLAccount_Sheet1.Cells(34, Colindex).Text = RsBAD.Rows(0)("WhetherCompesionatAmtPaid").ToString

            If Val(RsBAD.Rows(0)("WhetherCompesionatAmtPaid").ToString) > 0 Then
                sprPLAccount_Sheet1.Cells(33, Colindex).Text = "Yes"

            Else
                sprPLAccount_Sheet1.Cells(33, Colindex).Text = "No"
            End If


            sprPLAccount_Sheet1.Cells(36, Colindex).Text = Val(RsBAD.Rows(0)("MedicalInsurance").ToString) 'MedicalInsurance
            sprPLAccount_Sheet1.Cells(37, Colindex).Text = Val(RsBAD.Rows(0)("LifeInsurance").ToString) 'LifeInsurance
            sprPLAccount_Sheet1.Cells(38, Colindex).Text = Val(RsBAD.Rows(0)("KeymanInsurance").ToString) 'KeymanInsurance
            sprPLAccount_Sheet1.Cells(39, Colindex).Text = Val(RsBAD.Rows(0)("OtherInsurance").ToString) 'OtherInsurance

            sprPLAccount_Sheet1.Cells(41, Colindex).Text = Val(RsBAD.Rows(0)("WorkMenStaffExpense").ToString) 'Workmen and Staff Expense
            sprPLAccount_Sheet1.Cells(42, Colindex).Text = Val(RsBAD.Rows(0)("Entertainment").ToString) 'Entertainment
            sprPLAccount_Sheet1.Cells(43, Colindex).Text = Val(RsBAD.Rows(0)("Hospitality").ToString) 'Hospitality
            sprPLAccount_Sheet1.Cells(44, Colindex).Text = Val(RsBAD.Rows(0)("Conference").ToString) 'Conference
            sprPLAccount_Sheet1.Cells(45, Colindex).Text = Val(RsBAD.Rows(0)("SalesPromotion").ToString) 'SalesPromotion
            sprPLAccount_Sheet1.Cells(46, Colindex).Text = Val(RsBAD.Rows(0)("Advertisement").ToString) 'Advertisement

            ' Commission, royalty and consultancy are each split into a foreign-company row and an
            ' other row: rows 48–49, 52–53 and 56–57.
            sprPLAccount_Sheet1.Cells(48, Colindex).Text = Val(RsBAD.Rows(0)("CommissionForeignComp").ToString)
            sprPLAccount_Sheet1.Cells(49, Colindex).Text = Val(RsBAD.Rows(0)("CommissionOther").ToString)

            sprPLAccount_Sheet1.Cells(52, Colindex).Text = Val(RsBAD.Rows(0)("RoyaltyForeignComp").ToString)
            sprPLAccount_Sheet1.Cells(53, Colindex).Text = Val(RsBAD.Rows(0)("RoyaltyOther").ToString)

            sprPLAccount_Sheet1.Cells(56, Colindex).Text = Val(RsBAD.Rows(0)("ConsultForeignComp").ToString)
            sprPLAccount_Sheet1.Cells(57, Colindex).Text = Val(RsBAD.Rows(0)("ConsultOther").ToString)

            sprPLAccount_Sheet1.Cells(59, Colindex).Text = Val(RsBAD.Rows(0)("HotelLodging").ToString) 'HotelLodging
            sprPLAccount_Sheet1.Cells(60, Colindex).Text = Val(RsBAD.Rows(0)("TravellingExpense").ToString) 'TravellingExpense
            sprPLAccount_Sheet1.Cells(61, Colindex).Text = Val(RsBAD.Rows(0)("ForeignTravellingExpense").ToString) 'ForeignTravellingExpense
            sprPLAccount_Sheet1.Cells(62, Colindex).Text = Val(RsBAD.Rows(0)("ConveyanceExpense").ToString) 'ConveyanceExpense
            sprPLAccount_Sheet1.Cells(63, Colindex).Text = Val(RsBAD.Rows(0)("TelephoneExpense").ToString) 'TelephoneExpense
            sprPLAccount_Sheet1.Cells(64, Colindex).Text = Val(RsBAD.Rows(0)("GuestHouseExpense").ToString) 'GuestHouse
            sprPLAccount_Sheet1.Cells(65, Colindex).Text = Val(RsBAD.Rows(0)("ClubExpense").ToString) 'ClubExpense
            sprPLAccount_Sheet1.Cells(66, Colindex).Text = Val(RsBAD.Rows(0)("FestivalExpense").ToString) 'FestivalExpense
            sprPLAccount_Sheet1.Cells(67, Colindex).Text = Val(RsBAD.Rows(0)("Scholarship").ToString) 'Scholarship
            sprPLAccount_Sheet1.Cells(68, Colindex).Text = Val(RsBAD.Rows(0)("Gift").ToString) 'Gift
            sprPLAccount_Sheet1.Cells(69, Colindex).Text = Val(RsBAD.Rows(0)("Donation").ToString) 'Donation


            ' Rows 71 to 79 take taxes and cesses paid, with the four GST-paid columns placed
            ' between CessGT and AnyOtherCessGT.
            sprPLAccount_Sheet1.Cells(71, Colindex).Text = Val(RsBAD.Rows(0)("UnionExciseDutyGT").ToString) 'UnionExciseDutyGT
            sprPLAccount_Sheet1.Cells(72, Colindex).Text = Val(RsBAD.Rows(0)("ServiceTaxGT").ToString) 'ServiceTaxGT
            sprPLAccount_Sheet1.Cells(73, Colindex).Text = Val(RsBAD.Rows(0)("VatSalesGT").ToString) 'VatSalesGT
            sprPLAccount_Sheet1.Cells(74, Colindex).Text = Val(RsBAD.Rows(0)("CessGT").ToString) 'CessGT
            sprPLAccount_Sheet1.Cells(75, Colindex).Text = Val(RsBAD.Rows(0)("CGSTPaid").ToString) 'CGSTPaid
            sprPLAccount_Sheet1.Cells(76, Colindex).Text = Val(RsBAD.Rows(0)("SGSTPaid").ToString) 'SGSTPaid
            sprPLAccount_Sheet1.Cells(77, Colindex).Text = Val(RsBAD.Rows(0)("IGSTPaid").ToString) 'IGSTPaid
            sprPLAccount_Sheet1.Cells(78, Colindex).Text = Val(RsBAD.Rows(0)("UGSTPaid").ToString) 'UGSTPaid
            sprPLAccount_Sheet1.Cells(79, Colindex).Text = Val(RsBAD.Rows(0)("AnyOtherCessGT").ToString) 'AnyOtherCessGT

            sprPLAccount_Sheet1.Cells(81, Colindex).Text = Val(RsBAD.Rows(0)("AuditFee").ToString) 'AuditFee
            sprPLAccount_Sheet1.Cells(82, Colindex).Text = Val(RsBAD.Rows(0)("SalaryRenumeration").ToString) 'Renumeration

            'Load Others
            dtPL_OthEx.Clear()
            ' Other expenses and bad debts use the same non-empty-text test as the
            ' any-other-income block. Here the detail table is filled before the total is written
            ' to row 83; neither step depends on the other.
            If CStr(RsBAD.Rows(0)("OtherExpenses").ToString) <> "" Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"
                dt1 = New System.Data.DataTable
                dt1 = Connect.GetTable(strsql)
                Dim dr As DataRow
                For intM = 0 To dt1.Rows.Count - 1
                    dr = dtPL_OthEx.NewRow
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("Description") = sprPLAccount_Sheet1.Cells(83, 5).Tag
                    dr("Col1") = dt1.Rows(intM)("Discription").ToString
                    dr("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    dr("ITRType") = "ITR-5"
                    dtPL_OthEx.Rows.Add(dr)
                Next
            End If

            sprPLAccount_Sheet1.Cells(83, Colindex).Text = Val(RsBAD.Rows(0)("OtherExpenses").ToString) 'OtherExpenses

            'Load bad debts
            dtPL_BadD.Clear()
            If CStr(RsBAD.Rows(0)("BadDebts").ToString) <> "" Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"
                dt1 = New System.Data.DataTable
                dt1 = Connect.GetTable(strsql)
                Dim dr As DataRow
                For intM = 0 To dt1.Rows.Count - 1
                    dr = dtPL_BadD.NewRow
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("Description") = sprPLAccount_Sheet1.Cells(84, 5).Tag
                    dr("Col1") = dt1.Rows(intM)("Discription").ToString
                    dr("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    dr("ITRType") = "ITR-5"
                    dtPL_BadD.Rows.Add(dr)
                Next
            End If

            ' Row 84 gets total bad debts and row 85 the BadDebtOneLakhMore amount, which the next
            ' block tests. Row 86 receives BadDebtOneLakhLess after that block.
            sprPLAccount_Sheet1.Cells(84, Colindex).Text = Val(RsBAD.Rows(0)("BadDebts").ToString) 'Bad Debts
            sprPLAccount_Sheet1.Cells(85, Colindex).Text = Val(RsBAD.Rows(0)("BadDebtOneLakhMore").ToString) 'Bad Debts

            'Load AdditionalInformation
            dtPL_OthBadD.Clear()
            ' This test reads back the cell written just above, so row 85 must be filled before
            ' this block runs. Any non-zero amount, including a negative one, loads the additional
            ' bad-debt rows.
            If Val(sprPLAccount_Sheet1.Cells(85, Colindex).Value) <> 0 Then
                'AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Desci
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY & "' and Description='PLBaddbts'"
                dt1 = New System.Data.DataTable
                dt1 = Connect.GetTable(strsql)
                Dim dr As DataRow
                For intM = 0 To dt1.Rows.Count - 1
                    ' Columns are remapped rather than copied. Source Col3 to Col10 move one place
                    ' left into Col2 to Col9, source Col2 moves to Col10, Col8 passes through
                    ' EncodeState before landing in Col7, and Col1 stays in place. A source row
                    ' with Col2 = X and Col3 = Y becomes Col2 = Y and Col10 = X.
                    dr = dtPL_OthBadD.NewRow
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("Description") = sprPLAccount_Sheet1.Cells(85, 5).Tag
                    dr("Col1") = dt1.Rows(intM)("Col1").ToString
                    dr("Col2") = dt1.Rows(intM)("Col3").ToString
                    dr("Col3") = dt1.Rows(intM)("Col4").ToString
                    dr("Col4") = dt1.Rows(intM)("Col5").ToString
                    dr("Col5") = dt1.Rows(intM)("Col6").ToString
                    dr("Col6") = dt1.Rows(intM)("Col7").ToString
                    dr("Col7") = EncodeState(dt1.Rows(intM)("Col8").ToString)
                    dr("Col8") = dt1.Rows(intM)("Col9").ToString
                    dr("Col9") = dt1.Rows(intM)("Col10").ToString
                    dr("Col10") = dt1.Rows(intM)("Col2").ToString
                    dr("ITRType") = "ITR-5"
                    dtPL_OthBadD.Rows.Add(dr)
                Next

            End If


            sprPLAccount_Sheet1.Cells(86, Colindex).Text = Val(RsBAD.Rows(0)("BadDebtOneLakhLess").ToString) 'Bad Debts

            sprPLAccount_Sheet1.Cells(88, Colindex).Text = Val(RsBAD.Rows(0)("ProvisoForDoubtfulDebt").ToString) 'Proviosion for bad & doubtful debts
            sprPLAccount_Sheet1.Cells(89, Colindex).Text = Val(RsBAD.Rows(0)("OtherProvision").ToString) 'Other Provisions

            ' Interest rows 93 to 97 are written through Value, unlike the surrounding Text
            ' writes, so these cells receive the Double directly.
            sprPLAccount_Sheet1.Cells(93, Colindex).Value = Val(RsBAD.Rows(0)("InterestForeignComp").ToString)
            sprPLAccount_Sheet1.Cells(94, Colindex).Value = Val(RsBAD.Rows(0)("InterstOthers").ToString)

            sprPLAccount_Sheet1.Cells(96, Colindex).Value = Val(RsBAD.Rows(0)("InterestAmountInindia").ToString)
            sprPLAccount_Sheet1.Cells(97, Colindex).Value = Val(RsBAD.Rows(0)("InterestOthersInIndia").ToString)


            ' The remaining lines copy depreciation, current and deferred tax provisions,
            ' brought-forward losses and reserves into their rows, changed only by Val.
            sprPLAccount_Sheet1.Cells(99, Colindex).Text = Val(RsBAD.Rows(0)("Depreciation").ToString) 'Depreciation

            sprPLAccount_Sheet1.Cells(101, Colindex).Text = Val(RsBAD.Rows(0)("CurrentTaxProvision").ToString) 'CurrentTaxProvision
            sprPLAccount_Sheet1.Cells(102, Colindex).Text = Val(RsBAD.Rows(0)("DeferredTaxProvision").ToString) 'DeferredTaxProvision

            sprPLAccount_Sheet1.Cells(104, Colindex).Text = Val(RsBAD.Rows(0)("BFLossesFrmPreviousYr").ToString) 'BFLossesFrmPreviousYr

            sprPLAccount_Sheet1.Cells(106, Colindex).Text = Val(RsBAD.Rows(0)("ReservedAndSurplus").ToString) 'Reserve and Surplus

            ' These rows add the FinPLFirm totals onto the figures the book-details loop put in
            ' column 6, reading them back through Value. For example, 500000 in row 109 from
            ' AccountGTO plus a PL_44AD_acgr total of 200000 leaves 700000. Repeated calls do not
            ' pile up, because the reset at the top zeroes these rows first.
            sprPLAccount_Sheet1.Cells(109, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(109, Colindex).Value) + Val(RsBAD.Rows(0)("PL_44AD_acgr").ToString) 'Group1 Receipt SOG
            sprPLAccount_Sheet1.Cells(110, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(110, Colindex).Value) + Val(RsBAD.Rows(0)("PL_44AD_othgr").ToString) 'Group1 Receipt SOS
            sprPLAccount_Sheet1.Cells(113, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(113, Colindex).Value) + Val(RsBAD.Rows(0)("PL_44AD_6per").ToString)
            sprPLAccount_Sheet1.Cells(114, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(114, Colindex).Value) + Val(RsBAD.Rows(0)("PL_44AD_8per").ToString)
            sprPLAccount_Sheet1.Cells(117, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(117, Colindex).Value) + Val(RsBAD.Rows(0)("PL_44ADA_gr").ToString)
            sprPLAccount_Sheet1.Cells(118, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(118, Colindex).Value) + Val(RsBAD.Rows(0)("PL_44ADA").ToString)
            sprPLAccount_Sheet1.Cells(122, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(122, Colindex).Value) + Val(RsBAD.Rows(0)("GrossReceiptsAcc").ToString)
            sprPLAccount_Sheet1.Cells(123, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(123, Colindex).Value) + Val(RsBAD.Rows(0)("GrossReceiptsOth").ToString)
            sprPLAccount_Sheet1.Cells(124, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(124, Colindex).Value) + Val(RsBAD.Rows(0)("GrossProfit").ToString)
            sprPLAccount_Sheet1.Cells(125, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(125, Colindex).Value) + Val(RsBAD.Rows(0)("GrossExpenses").ToString)
            sprPLAccount_Sheet1.Cells(129, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(129, Colindex).Value) + Val(RsBAD.Rows(0)("PL_profe_gr_ac").ToString)
            ' The profession rows pair PL_profe_gr_ac with row 129, while other receipts, gross
            ' profit and expenses come from the Profession columns.
            sprPLAccount_Sheet1.Cells(130, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(130, Colindex).Value) + Val(RsBAD.Rows(0)("GrossReceiptsProfession").ToString)
            sprPLAccount_Sheet1.Cells(131, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(131, Colindex).Value) + Val(RsBAD.Rows(0)("GrossProfitProfession").ToString)
            sprPLAccount_Sheet1.Cells(132, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(132, Colindex).Value) + Val(RsBAD.Rows(0)("ExpencesPYProfession").ToString)
            ' Rows 136 to 138 start from the 0 set at the top, since no book-details branch writes
            ' them, so they end up holding just the PL_spe totals.
            sprPLAccount_Sheet1.Cells(136, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(136, Colindex).Value) + Val(RsBAD.Rows(0)("PL_spe_gr").ToString) 'PL_spe_gr
            sprPLAccount_Sheet1.Cells(137, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(137, Colindex).Value) + Val(RsBAD.Rows(0)("PL_spe_profit").ToString) 'PL_spe_profit
            sprPLAccount_Sheet1.Cells(138, Colindex).Text = Val(sprPLAccount_Sheet1.Cells(138, Colindex).Value) + Val(RsBAD.Rows(0)("PL_spe_exp").ToString) 'PL_spe_exp


            ' With every cell in place, the three sheet change handlers run with Nothing for
            ' sender and event arguments, so whatever they compute from these sheets works on the
            ' loaded figures. They are called in the same order as on the early-exit path.
            sprManu_Ac_Ind_Change(Nothing, Nothing)
            sprTrading_Change(Nothing, Nothing)
            sprPLAccount_Change(Nothing, Nothing)
        End If
    End Sub
End Class
