' Fills the ITR-3 manufacturing, trading and profit-and-loss sheets on the frmITR3_19 form for one
' assessee and year, always in column 6 of each sheet. The P&L rows from 104 to 133 are zeroed
' first, then built up from BookAccountDetails joined to BusinessProfessionDetails. After that,
' the summed FinPLIndOrHUF row for the financial year is copied into all three sheets and added
' onto those built-up rows. Where certain totals are present, itemised lines from FinAmountDetails
' or IT_TablePrint are loaded into form-level tables such as dtPL_TR_OOR, dtPL_AOI and
' dtPL_OthBadD. The sheets' change handlers run last, so dependent cells are recomputed from what
' was just written, and strAY, strFY and intAssesseeNo must be set before the call.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports mshtml
Imports System
Imports ElvaTec
Imports NorraVio.TPITRMod1
Imports FarPoint.Win.Spread
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole result is the cell values and detail
    ''' tables it leaves behind. Column j is fixed at 6 for every write. Column 5 of the P&amp;L
    ''' sheet is only read, for the Tag text that labels detail rows.
    ''' </summary>
    Private Sub FillSchedulePL()
        ''Profit And Loss Account From Bookprofit Balance Sheet
        Dim j As Short = 6
        ' These cells are reset before the loop because every branch below adds onto the current
        ' cell value. Without the reset, a second call for the same assessee would double the
        ' presumptive and speculation totals.
        sprPLAccount_Sheet1.Cells(104, j).Value = 0
        sprPLAccount_Sheet1.Cells(105, j).Value = 0
        sprPLAccount_Sheet1.Cells(106, j).Value = 0
        sprPLAccount_Sheet1.Cells(108, j).Value = 0
        sprPLAccount_Sheet1.Cells(109, j).Value = 0
        sprPLAccount_Sheet1.Cells(112, j).Value = 0
        sprPLAccount_Sheet1.Cells(113, j).Value = 0
        sprPLAccount_Sheet1.Cells(114, j).Value = 0
        sprPLAccount_Sheet1.Cells(117, j).Value = 0
        sprPLAccount_Sheet1.Cells(118, j).Value = 0
        sprPLAccount_Sheet1.Cells(119, j).Value = 0
        sprPLAccount_Sheet1.Cells(120, j).Value = 0
        sprPLAccount_Sheet1.Cells(124, j).Value = 0
        sprPLAccount_Sheet1.Cells(125, j).Value = 0
        sprPLAccount_Sheet1.Cells(126, j).Value = 0
        sprPLAccount_Sheet1.Cells(127, j).Value = 0
        sprPLAccount_Sheet1.Cells(131, j).Value = 0
        sprPLAccount_Sheet1.Cells(132, j).Value = 0
        sprPLAccount_Sheet1.Cells(133, j).Value = 0
        ' Joins each book-account row to its business entry on assessee, AY and serial number
        ' (BussSrNo against SrNo), so one row comes back per matching business. The year and
        ' assessee number are written into the text, so strAY must hold the year exactly as
        ' stored.
        strsql = "Select B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection,A.BusOrProfNature from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo  where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" & strAY & "' and A.AssesseeNo=" & intAssesseeNo.ToString() & " "
        Dim dtTemp As DataTable = Connect.GetTable(strsql)
        Dim intRow As Short
        ' Each business row is routed by its Business label, which is compared after UCase so
        ' letter case does not matter. Every branch adds to column 6, so several businesses of the
        ' same kind sum into one cell. An empty result leaves all the zeroed cells at 0.
        For intRow = 0 To dtTemp.Rows.Count - 1
            Select Case UCase(dtTemp.Rows(intRow)("Business").ToString)
                ' 44AD businesses put their accounted gross turnover on row 104 and the rest of
                ' their turnover on row 105.
                Case "44AD DETAILS"
                    sprPLAccount_Sheet1.Cells(104, j).Value = Val(sprPLAccount_Sheet1.Cells(104, j).Value) + Val(dtTemp.Rows(intRow)("AccountGTO").ToString)
                    ' Row 105 gets the larger of TotalTurnOver and GrossReceipts, less AccountGTO.
                    ' Example: TotalTurnOver 800000, GrossReceipts 1000000 and AccountGTO 300000
                    ' take the first branch and add 700000. With TotalTurnOver 1200000 instead,
                    ' the else branch adds 900000. When the two are equal, the else branch gives
                    ' the same figure.
                    If Val(dtTemp.Rows(intRow)("TotalTurnOver").ToString) < Val(dtTemp.Rows(intRow)("GrossReceipts").ToString) Then
                        sprPLAccount_Sheet1.Cells(105, j).Value = Val(sprPLAccount_Sheet1.Cells(105, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceipts").ToString) - Val(dtTemp.Rows(intRow)("AccountGTO").ToString)
                    Else
                        sprPLAccount_Sheet1.Cells(105, j).Value = Val(sprPLAccount_Sheet1.Cells(105, j).Value) + Val(dtTemp.Rows(intRow)("TotalTurnOver").ToString) - Val(dtTemp.Rows(intRow)("AccountGTO").ToString)
                    End If
                    ' Rows 108 and 109 each take the higher of two figures: Account6per against
                    ' GTO6PerAbove, and DeemedProfit against GTO8PerAbove. Example: Account6per
                    ' 48000 and GTO6PerAbove 60000 add 60000 to row 108. A tie falls to the else
                    ' branch, which adds the same amount.
                    If Val(dtTemp.Rows(intRow)("Account6per").ToString) > Val(dtTemp.Rows(intRow)("GTO6PerAbove").ToString) Then
                        sprPLAccount_Sheet1.Cells(108, j).Value = Val(sprPLAccount_Sheet1.Cells(108, j).Value) + Val(dtTemp.Rows(intRow)("Account6per").ToString)
                    Else
                        sprPLAccount_Sheet1.Cells(108, j).Value = Val(sprPLAccount_Sheet1.Cells(108, j).Value) + Val(dtTemp.Rows(intRow)("GTO6PerAbove").ToString)
                    End If
                    If Val(dtTemp.Rows(intRow)("DeemedProfit").ToString) > Val(dtTemp.Rows(intRow)("GTO8PerAbove").ToString) Then
                        sprPLAccount_Sheet1.Cells(109, j).Value = Val(sprPLAccount_Sheet1.Cells(109, j).Value) + Val(dtTemp.Rows(intRow)("DeemedProfit").ToString)
                    Else
                        sprPLAccount_Sheet1.Cells(109, j).Value = Val(sprPLAccount_Sheet1.Cells(109, j).Value) + Val(dtTemp.Rows(intRow)("GTO8PerAbove").ToString)
                    End If
                Case "44ADA DETAILS"
                    ' 44ADA businesses add their total turnover to row 112 and, to row 113, the
                    ' higher of DeemedProfit and NetProfit44AD. Example: DeemedProfit 250000 and
                    ' NetProfit44AD 300000 add 300000. The Deemedprofit spelling in the first
                    ' branch reaches the same column, because DataTable column names match
                    ' regardless of case.
                    sprPLAccount_Sheet1.Cells(112, j).Value = Val(sprPLAccount_Sheet1.Cells(112, j).Value) + Val(dtTemp.Rows(intRow)("TotalTurnOver").ToString)
                    If Val(dtTemp.Rows(intRow)("DeemedProfit").ToString) > Val(dtTemp.Rows(intRow)("NetProfit44AD").ToString) Then
                        sprPLAccount_Sheet1.Cells(113, j).Value = Val(sprPLAccount_Sheet1.Cells(113, j).Value) + Val(dtTemp.Rows(intRow)("Deemedprofit").ToString)
                    Else
                        sprPLAccount_Sheet1.Cells(113, j).Value = Val(sprPLAccount_Sheet1.Cells(113, j).Value) + Val(dtTemp.Rows(intRow)("NetProfit44AD").ToString)
                    End If
                ' Rows labelled 44AE DETAILS land in this empty case. They add nothing to any cell
                ' and never reach the nature test below.
                Case "44AE DETAILS"
                ' Every other Business label is classified by BusOrProfNature. Unlike the outer
                ' test, this comparison is case-sensitive and must match the text exactly.
                Case Else
                    Select Case dtTemp.Rows(intRow)("BusOrProfNature").ToString
                        Case "Speculation Business"
                            ' Speculation businesses feed rows 131 to 133 with gross receipts,
                            ' gross profit and expenses exactly as stored, with no derived figure.
                            sprPLAccount_Sheet1.Cells(131, j).Value = Val(sprPLAccount_Sheet1.Cells(131, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceipts").ToString)
                            sprPLAccount_Sheet1.Cells(132, j).Value = Val(sprPLAccount_Sheet1.Cells(132, j).Value) + Val(dtTemp.Rows(intRow)("GrossProfit").ToString)
                            sprPLAccount_Sheet1.Cells(133, j).Value = Val(sprPLAccount_Sheet1.Cells(133, j).Value) + Val(dtTemp.Rows(intRow)("Expences").ToString)
                        Case "Specified Business"
                            ' Specified businesses split gross receipts into the account-payee
                            ' part on row 117 and the remainder on row 118. Example: GrossReceipts
                            ' 100000 with GrossReceiptsacPayee 40000 add 40000 to row 117 and
                            ' 60000 to row 118. Gross profit and expenses go to rows 119 and 120.
                            sprPLAccount_Sheet1.Cells(117, j).Value = Val(sprPLAccount_Sheet1.Cells(117, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceiptsacPayee").ToString)
                            sprPLAccount_Sheet1.Cells(118, j).Value = Val(sprPLAccount_Sheet1.Cells(118, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceipts").ToString) - Val(dtTemp.Rows(intRow)("GrossReceiptsacPayee").ToString)
                            sprPLAccount_Sheet1.Cells(119, j).Value = Val(sprPLAccount_Sheet1.Cells(119, j).Value) + Val(dtTemp.Rows(intRow)("GrossProfit").ToString)
                            sprPLAccount_Sheet1.Cells(120, j).Value = Val(sprPLAccount_Sheet1.Cells(120, j).Value) + Val(dtTemp.Rows(intRow)("Expences").ToString)
                        Case Else
                            ' Remaining natures are sorted by AuditSection, again by exact text.
                            ' An AuditSection other than the two below adds nothing.
                            Select Case dtTemp.Rows(intRow)("AuditSection").ToString
                                ' A business outside 44AD uses the same receipts split, onto the
                                ' same rows 117 to 120. Its figures and those of specified
                                ' businesses therefore end up combined in those cells.
                                Case "Business not u/s 44AD"
                                    'duplicate
                                    sprPLAccount_Sheet1.Cells(117, j).Value = Val(sprPLAccount_Sheet1.Cells(117, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceiptsacPayee").ToString)
                                    sprPLAccount_Sheet1.Cells(118, j).Value = Val(sprPLAccount_Sheet1.Cells(118, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceipts").ToString) - Val(dtTemp.Rows(intRow)("GrossReceiptsacPayee").ToString)
                                    sprPLAccount_Sheet1.Cells(119, j).Value = Val(sprPLAccount_Sheet1.Cells(119, j).Value) + Val(dtTemp.Rows(intRow)("GrossProfit").ToString)
                                    sprPLAccount_Sheet1.Cells(120, j).Value = Val(sprPLAccount_Sheet1.Cells(120, j).Value) + Val(dtTemp.Rows(intRow)("Expences").ToString)
                                ' A profession outside 44ADA uses the same four-way split on rows
                                ' 124 to 127. Example: receipts of 150000, of which 90000 are
                                ' account payee, add 90000 to row 124 and 60000 to row 125.
                                Case "Profession not u/s 44ADA"
                                    sprPLAccount_Sheet1.Cells(124, j).Value = Val(sprPLAccount_Sheet1.Cells(124, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceiptsacPayee").ToString)
                                    sprPLAccount_Sheet1.Cells(125, j).Value = Val(sprPLAccount_Sheet1.Cells(125, j).Value) + Val(dtTemp.Rows(intRow)("GrossReceipts").ToString) - Val(dtTemp.Rows(intRow)("GrossReceiptsacPayee").ToString)
                                    sprPLAccount_Sheet1.Cells(126, j).Value = Val(sprPLAccount_Sheet1.Cells(126, j).Value) + Val(dtTemp.Rows(intRow)("GrossProfit").ToString)
                                    sprPLAccount_Sheet1.Cells(127, j).Value = Val(sprPLAccount_Sheet1.Cells(127, j).Value) + Val(dtTemp.Rows(intRow)("Expences").ToString)
                            End Select
                    End Select
            End Select
        Next
        ' Counts the FinPLIndOrHUF rows for this assessee. This filter and everything after it use
        ' the financial year in strFY, while the loop above used the assessment year in strAY.
        strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "'"
        ' Val turns a null or empty result into 0, which then takes the early-exit path below.
        Dim intcntr As Short = Val(Connect.Getsqlvalue(strsql, Nothing).ToString())
        ' With no financial-statement rows, the three change handlers still run, so derived cells
        ' reflect the presumptive figures built up above. The method then returns before the
        ' detail tables are cleared, so dtPL_TR_OOR and the others keep whatever rows they held
        ' before the call.
        If intcntr <= 0 Then
            sprManu_Ac_Ind_Change(Nothing, Nothing)
            sprTrading_Change(Nothing, Nothing)
            sprPLAccount_Change(Nothing, Nothing)
            Exit Sub
        End If
        ' Sums every column over all FinPLIndOrHUF rows of the assessee and year, so multiple
        ' businesses collapse into one set of totals. An aggregate query without GROUP BY returns
        ' exactly one row. A column whose values are all null sums to null, which the ToString and
        ' Val calls below read as 0.
        strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid,SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid,SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee,SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession, sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr ,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "'"
        ' dtTemp is reused for the aggregate row; the business rows from the first query are no
        ' longer needed once the loop has finished.
        dtTemp = Connect.GetTable(strsql)
        ' Only reached when the count above was positive, so the single aggregate row is expected
        ' here.
        If dtTemp.Rows.Count > 0 Then
            'Trading A/C
            'For Manufacturing Account Individual-1
            sprManuAc_Sheet1.Cells(1, j).Value = Val(dtTemp.Rows(0)("OpeningStockRawMaterial").ToString.ToString)
            ' Manufacturing inputs are copied straight from the summed row. Opening stocks go on
            ' rows 1 and 2, purchases and direct wages on 4 and 5, other direct costs on 7 to 9,
            ' factory overheads on 12 to 17 and closing stocks on 21 and 22. This method does not
            ' write the rows in the gaps.
            sprManuAc_Sheet1.Cells(2, j).Value = Val(dtTemp.Rows(0)("OpeningStockWork").ToString())

            sprManuAc_Sheet1.Cells(4, j).Value = Val(dtTemp.Rows(0)("manu_Purchase").ToString())
            sprManuAc_Sheet1.Cells(5, j).Value = Val(dtTemp.Rows(0)("manu_DirectWages").ToString())

            sprManuAc_Sheet1.Cells(7, j).Value = Val(dtTemp.Rows(0)("manu_Carriageinward").ToString())
            sprManuAc_Sheet1.Cells(8, j).Value = Val(dtTemp.Rows(0)("manu_Power").ToString())
            sprManuAc_Sheet1.Cells(9, j).Value = Val(dtTemp.Rows(0)("manu_OtherDirect").ToString())

            sprManuAc_Sheet1.Cells(12, j).Value = Val(dtTemp.Rows(0)("manu_Indirectwages").ToString())
            sprManuAc_Sheet1.Cells(13, j).Value = Val(dtTemp.Rows(0)("manu_FactoryRent").ToString())
            sprManuAc_Sheet1.Cells(14, j).Value = Val(dtTemp.Rows(0)("manu_FactoryInsu").ToString())
            sprManuAc_Sheet1.Cells(15, j).Value = Val(dtTemp.Rows(0)("manu_FactoryFuel").ToString())
            sprManuAc_Sheet1.Cells(16, j).Value = Val(dtTemp.Rows(0)("manu_FactoryGen").ToString())
            sprManuAc_Sheet1.Cells(17, j).Value = Val(dtTemp.Rows(0)("manu_Depreciation").ToString())

            sprManuAc_Sheet1.Cells(21, j).Value = Val(dtTemp.Rows(0)("ClosingStockRawMaterial").ToString())
            sprManuAc_Sheet1.Cells(22, j).Value = Val(dtTemp.Rows(0)("ClosingStockWork").ToString())
            'Trading
            sprTrading_Sheet1.Cells(2, j).Value = Val(dtTemp.Rows(0)("Salesofgoods").ToString())
            ' Sales of goods, sales of services and other operating revenue take trading rows 2 to
            ' 4, filled from the same aggregate row.
            sprTrading_Sheet1.Cells(3, j).Value = Val(dtTemp.Rows(0)("Salesofservices").ToString())
            sprTrading_Sheet1.Cells(4, j).Value = Val(dtTemp.Rows(0)("Otheroperating").ToString())
            ' The other-operating-revenue detail table is emptied on every pass through this
            ' point. It is refilled only when the summed amount is nonzero, so a zero total leaves
            ' it empty.
            dtPL_TR_OOR.Clear()
            If Val(dtTemp.Rows(0)("Otheroperating").ToString()) <> 0 Then
                ' Detail lines are limited to businesses that appear in FinAmountDetails under
                ' this header and also in FinPLIndOrHUF for the same assessee and year.
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & strFY.ToString() & "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "')"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                ' intM, dt1 and strsql are not declared in this method, so each detail lookup
                ' below reuses and overwrites them.
                For intM = 0 To dt1.Rows.Count - 1
                    Dim drTempPL_TR_OOR As DataRow = dtPL_TR_OOR.NewRow
                    drTempPL_TR_OOR("AssesseeNo") = intAssesseeNo
                    drTempPL_TR_OOR("AY") = strAY
                    ' Each detail row is stamped with the assessee, the AY, the ITR-3 type and the
                    ' Tag of a label cell in column 5 of the P&L sheet. Col1 takes the stored
                    ' Discription text and Col2 its amount passed through Val, so a blank amount
                    ' becomes 0.
                    drTempPL_TR_OOR("Description") = Me.sprPLAccount_Sheet1.Cells(4, 5).Tag
                    drTempPL_TR_OOR("Col1") = dt1.Rows(intM)("Discription").ToString
                    drTempPL_TR_OOR("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    drTempPL_TR_OOR("ITRType") = "ITR-3"
                    dtPL_TR_OOR.Rows.Add(drTempPL_TR_OOR)
                Next
            End If
            ' Gross professional receipts go to trading row 6. This method does not write rows 5
            ' and 7.
            sprTrading_Sheet1.Cells(6, j).Value = Val(dtTemp.Rows(0)("GrossProfession").ToString())


            ' Duties and taxes on sales, including the four GST components, fill trading rows 8 to
            ' 15 in the order the query names them.
            sprTrading_Sheet1.Cells(8, j).Value = Val(dtTemp.Rows(0)("UnionExciseDuties").ToString())
            sprTrading_Sheet1.Cells(9, j).Value = Val(dtTemp.Rows(0)("ServiceTax").ToString())
            sprTrading_Sheet1.Cells(10, j).Value = Val(dtTemp.Rows(0)("VAT").ToString())
            sprTrading_Sheet1.Cells(11, j).Value = Val(dtTemp.Rows(0)("CGST").ToString())
            sprTrading_Sheet1.Cells(12, j).Value = Val(dtTemp.Rows(0)("SGST").ToString())
            sprTrading_Sheet1.Cells(13, j).Value = Val(dtTemp.Rows(0)("IGST").ToString())
            sprTrading_Sheet1.Cells(14, j).Value = Val(dtTemp.Rows(0)("UGST").ToString())
            sprTrading_Sheet1.Cells(15, j).Value = Val(dtTemp.Rows(0)("AnyOtherDuty").ToString())

            ' Closing stock of finished goods goes on row 18, opening stock on row 20 and
            ' purchases on row 21.
            sprTrading_Sheet1.Cells(18, j).Value = Val(dtTemp.Rows(0)("ClosingStockFinished").ToString())

            sprTrading_Sheet1.Cells(20, j).Value = Val(dtTemp.Rows(0)("OpeningStockFinished").ToString())
            sprTrading_Sheet1.Cells(21, j).Value = Val(dtTemp.Rows(0)("Purchases").ToString())

            ' Trading direct costs fill rows 23 to 25. Row 25 holds the other-direct-expenses
            ' total, which is itemised just below.
            sprTrading_Sheet1.Cells(23, j).Value = Val(dtTemp.Rows(0)("tra_Carriageinward").ToString())
            sprTrading_Sheet1.Cells(24, j).Value = Val(dtTemp.Rows(0)("tra_power").ToString())


            sprTrading_Sheet1.Cells(25, j).Value = Val(dtTemp.Rows(0)("tra_otherExpe").ToString())

            ' As with operating revenue, this detail table is cleared first and then filled only
            ' when the other-direct-expenses total is nonzero.
            dtPL_TR_ODE.Clear()
            If Val(dtTemp.Rows(0)("tra_otherExpe").ToString()) <> 0 Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & strFY.ToString() & "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "')"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                For intM = 0 To dt1.Rows.Count - 1
                    Dim drTempPL_TR_ODE As DataRow = dtPL_TR_ODE.NewRow
                    drTempPL_TR_ODE("AssesseeNo") = intAssesseeNo
                    drTempPL_TR_ODE("AY") = strAY
                    drTempPL_TR_ODE("Description") = Me.sprPLAccount_Sheet1.Cells(25, 5).Tag
                    drTempPL_TR_ODE("Col1") = dt1.Rows(intM)("Discription").ToString
                    drTempPL_TR_ODE("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    drTempPL_TR_ODE("ITRType") = "ITR-3"
                    dtPL_TR_ODE.Rows.Add(drTempPL_TR_ODE)
                Next
            End If

            ' Duties and taxes on purchases fill trading rows 28 to 38, with the GST parts on rows
            ' 34 to 37.
            sprTrading_Sheet1.Cells(28, j).Value = Val(dtTemp.Rows(0)("CustomDuty").ToString())
            sprTrading_Sheet1.Cells(29, j).Value = Val(dtTemp.Rows(0)("CounterVailingDuty").ToString())
            sprTrading_Sheet1.Cells(30, j).Value = Val(dtTemp.Rows(0)("SpecialAdditionalDuty").ToString())
            sprTrading_Sheet1.Cells(31, j).Value = Val(dtTemp.Rows(0)("UnionExciseDutyOnPurchase").ToString())
            sprTrading_Sheet1.Cells(32, j).Value = Val(dtTemp.Rows(0)("ServiceTaxOnPurchase").ToString())
            sprTrading_Sheet1.Cells(33, j).Value = Val(dtTemp.Rows(0)("VATOnPurchase").ToString())
            sprTrading_Sheet1.Cells(34, j).Value = Val(dtTemp.Rows(0)("CGSTOnPurchase").ToString())
            sprTrading_Sheet1.Cells(35, j).Value = Val(dtTemp.Rows(0)("SGSTOnPurchase").ToString())
            sprTrading_Sheet1.Cells(36, j).Value = Val(dtTemp.Rows(0)("IGSTOnPurchase").ToString())
            sprTrading_Sheet1.Cells(37, j).Value = Val(dtTemp.Rows(0)("UGSTOnPurchase").ToString())
            sprTrading_Sheet1.Cells(38, j).Value = Val(dtTemp.Rows(0)("AnyOtherTaxPaid").ToString())
            'PL Account
            'Others

            sprPLAccount_Sheet1.Cells(2, j).Text = Val(dtTemp.Rows(0)("Rent").ToString())
            ' From here on, the P&L sheet is written through Text rather than Value, so each
            ' Double returned by Val is converted implicitly to a string before it reaches the
            ' cell.
            sprPLAccount_Sheet1.Cells(3, j).Text = Val(dtTemp.Rows(0)("CommissionOthIncome").ToString())
            sprPLAccount_Sheet1.Cells(4, j).Text = Val(dtTemp.Rows(0)("Dividend").ToString())
            sprPLAccount_Sheet1.Cells(5, j).Text = Val(dtTemp.Rows(0)("Interest").ToString())
            sprPLAccount_Sheet1.Cells(6, j).Text = Val(dtTemp.Rows(0)("ProfitOnSaleOfFixedAsset").ToString())
            sprPLAccount_Sheet1.Cells(7, j).Text = Val(dtTemp.Rows(0)("ProfitOnSaleOnInvest").ToString())
            sprPLAccount_Sheet1.Cells(8, j).Text = Val(dtTemp.Rows(0)("ProfitOnSaleOfOtherInvestment").ToString())
            sprPLAccount_Sheet1.Cells(9, j).Text = Val(dtTemp.Rows(0)("ProfitOnCurrencyFluctuation").ToString())
            sprPLAccount_Sheet1.Cells(10, j).Text = Val(dtTemp.Rows(0)("Inv_FMV").ToString())
            sprPLAccount_Sheet1.Cells(11, j).Text = Val(dtTemp.Rows(0)("AgricultureIncome").ToString())
            sprPLAccount_Sheet1.Cells(12, j).Text = Val(dtTemp.Rows(0)("AnyOtherIncome").ToString())
            dtPL_AOI.Clear()
            ' This test, like the other-expenses and bad-debt tests below, checks for non-empty
            ' text rather than a nonzero amount. A summed 0 is the text "0", so the detail lookup
            ' still runs. Only an all-null sum skips it.
            If dtTemp.Rows(0)("AnyOtherIncome").ToString() <> "" Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & strFY.ToString() & "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "')"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                For intM = 0 To dt1.Rows.Count - 1
                    Dim drTempPL_AOI As DataRow = dtPL_AOI.NewRow
                    drTempPL_AOI("AssesseeNo") = intAssesseeNo
                    drTempPL_AOI("AY") = strAY
                    drTempPL_AOI("Description") = Me.sprPLAccount_Sheet1.Cells(82, 5).Tag
                    drTempPL_AOI("Col1") = dt1.Rows(intM)("Discription").ToString
                    drTempPL_AOI("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    drTempPL_AOI("ITRType") = "ITR-3"
                    dtPL_AOI.Rows.Add(drTempPL_AOI)
                Next
            End If


            ' Expense heads begin at row 15. The groups that follow are separated by rows this
            ' method leaves untouched, such as 21, 32, 35 and 40.
            sprPLAccount_Sheet1.Cells(15, j).Text = Val(dtTemp.Rows(0)("Freight").ToString())
            sprPLAccount_Sheet1.Cells(16, j).Text = Val(dtTemp.Rows(0)("Consumption").ToString())
            sprPLAccount_Sheet1.Cells(17, j).Text = Val(dtTemp.Rows(0)("PowerAndFuel").ToString())
            sprPLAccount_Sheet1.Cells(18, j).Text = Val(dtTemp.Rows(0)("Rents").ToString())
            sprPLAccount_Sheet1.Cells(19, j).Text = Val(dtTemp.Rows(0)("RepairsToBuilding").ToString())
            sprPLAccount_Sheet1.Cells(20, j).Text = Val(dtTemp.Rows(0)("RepairsToMachinery").ToString())

            ' Employee-related costs, from salaries through other benefits, fill rows 22 to 31.
            sprPLAccount_Sheet1.Cells(22, j).Text = Val(dtTemp.Rows(0)("SalaryAndWages").ToString())
            sprPLAccount_Sheet1.Cells(23, j).Text = Val(dtTemp.Rows(0)("Bonus").ToString())
            sprPLAccount_Sheet1.Cells(24, j).Text = Val(dtTemp.Rows(0)("Reimbursement").ToString())
            sprPLAccount_Sheet1.Cells(25, j).Text = Val(dtTemp.Rows(0)("LeaveEncashment").ToString())
            sprPLAccount_Sheet1.Cells(26, j).Text = Val(dtTemp.Rows(0)("LeaveTravelBenefit").ToString())
            sprPLAccount_Sheet1.Cells(27, j).Text = Val(dtTemp.Rows(0)("ContributionToSuperAnnuation").ToString())
            sprPLAccount_Sheet1.Cells(28, j).Text = Val(dtTemp.Rows(0)("ContributionToRecgPF").ToString())
            sprPLAccount_Sheet1.Cells(29, j).Text = Val(dtTemp.Rows(0)("ContributionToGradutyFund").ToString())
            sprPLAccount_Sheet1.Cells(30, j).Text = Val(dtTemp.Rows(0)("ContributionToOtherFund").ToString())
            sprPLAccount_Sheet1.Cells(31, j).Text = Val(dtTemp.Rows(0)("AnyOtherBenefit").ToString())
            ' AmountIfYes is copied as raw text without Val. An all-null sum therefore leaves row
            ' 34 blank rather than showing 0.
            sprPLAccount_Sheet1.Cells(34, j).Text = dtTemp.Rows(0)("AmountIfYes").ToString()

            ' Row 33 is a Yes/No flag derived from that amount. Any positive value gives Yes;
            ' zero, a negative value or blank gives No. Example: 15000 gives Yes, and a blank
            ' gives No, because Val of an empty string is 0.
            If Val(dtTemp.Rows(0)("AmountIfYes").ToString()) > 0 Then
                sprPLAccount_Sheet1.Cells(33, j).Text = "Yes"
            Else
                sprPLAccount_Sheet1.Cells(33, j).Text = "No"
            End If


            ' Insurance heads fill rows 36 to 39, followed by the entertainment, hospitality,
            ' conference and promotion heads on rows 41 to 46.
            sprPLAccount_Sheet1.Cells(36, j).Text = Val(dtTemp.Rows(0)("MedicalInsurance").ToString())
            sprPLAccount_Sheet1.Cells(37, j).Text = Val(dtTemp.Rows(0)("LIP").ToString())
            sprPLAccount_Sheet1.Cells(38, j).Text = Val(dtTemp.Rows(0)("KeyMansInsurance").ToString())
            sprPLAccount_Sheet1.Cells(39, j).Text = Val(dtTemp.Rows(0)("OtherInsurance").ToString())

            sprPLAccount_Sheet1.Cells(41, j).Text = Val(dtTemp.Rows(0)("WorkExpences").ToString())
            sprPLAccount_Sheet1.Cells(42, j).Text = Val(dtTemp.Rows(0)("Entertainment").ToString())
            sprPLAccount_Sheet1.Cells(43, j).Text = Val(dtTemp.Rows(0)("Hospitality").ToString())
            sprPLAccount_Sheet1.Cells(44, j).Text = Val(dtTemp.Rows(0)("Conference").ToString())
            sprPLAccount_Sheet1.Cells(45, j).Text = Val(dtTemp.Rows(0)("SalesAndPromotion").ToString())
            sprPLAccount_Sheet1.Cells(46, j).Text = Val(dtTemp.Rows(0)("Advertisement").ToString())

            ' Commission, royalty and professional fees each have a paid line followed by a second
            ' line, at rows 48-49, 52-53 and 56-57.
            sprPLAccount_Sheet1.Cells(48, j).Text = Val(dtTemp.Rows(0)("CommissionPaid").ToString())
            sprPLAccount_Sheet1.Cells(49, j).Text = Val(dtTemp.Rows(0)("CommissionOthers").ToString())

            sprPLAccount_Sheet1.Cells(52, j).Text = Val(dtTemp.Rows(0)("RoyaltyPaid").ToString())
            sprPLAccount_Sheet1.Cells(53, j).Text = Val(dtTemp.Rows(0)("RoyaltyWork").ToString())

            sprPLAccount_Sheet1.Cells(56, j).Text = Val(dtTemp.Rows(0)("ProfesionalPaid").ToString())
            sprPLAccount_Sheet1.Cells(57, j).Text = Val(dtTemp.Rows(0)("ProfesionalWork").ToString())

            ' Travel, hospitality, gift and donation heads fill rows 59 to 69 in the order the
            ' query names them.
            sprPLAccount_Sheet1.Cells(59, j).Text = Val(dtTemp.Rows(0)("HotelBoarding").ToString())
            sprPLAccount_Sheet1.Cells(60, j).Text = Val(dtTemp.Rows(0)("TravelingExpences").ToString())
            sprPLAccount_Sheet1.Cells(61, j).Text = Val(dtTemp.Rows(0)("Foreignexpenses").ToString())
            sprPLAccount_Sheet1.Cells(62, j).Text = Val(dtTemp.Rows(0)("ConveyanceExpences").ToString())
            sprPLAccount_Sheet1.Cells(63, j).Text = Val(dtTemp.Rows(0)("TelephoneExpences").ToString())
            sprPLAccount_Sheet1.Cells(64, j).Text = Val(dtTemp.Rows(0)("GuestHouseExpences").ToString())
            sprPLAccount_Sheet1.Cells(65, j).Text = Val(dtTemp.Rows(0)("ClubExpences").ToString())
            sprPLAccount_Sheet1.Cells(66, j).Text = Val(dtTemp.Rows(0)("FestivalCelebrationExpences").ToString())
            sprPLAccount_Sheet1.Cells(67, j).Text = Val(dtTemp.Rows(0)("ScholarShip").ToString())
            sprPLAccount_Sheet1.Cells(68, j).Text = Val(dtTemp.Rows(0)("Gift").ToString())
            sprPLAccount_Sheet1.Cells(69, j).Text = Val(dtTemp.Rows(0)("Donation").ToString())

            ' Rates and taxes paid fill rows 71 to 79, with the GST parts on rows 75 to 78. The
            ' audit fee follows on row 81.
            sprPLAccount_Sheet1.Cells(71, j).Text = Val(dtTemp.Rows(0)("UnionExciseDutyTaxPaid").ToString())
            sprPLAccount_Sheet1.Cells(72, j).Text = Val(dtTemp.Rows(0)("ServiceTaxPaid").ToString())
            sprPLAccount_Sheet1.Cells(73, j).Text = Val(dtTemp.Rows(0)("VATPaid").ToString())
            sprPLAccount_Sheet1.Cells(74, j).Text = Val(dtTemp.Rows(0)("CessPaid").ToString())
            sprPLAccount_Sheet1.Cells(75, j).Text = Val(dtTemp.Rows(0)("CGSTPaid").ToString())
            sprPLAccount_Sheet1.Cells(76, j).Text = Val(dtTemp.Rows(0)("SGSTPaid").ToString())
            sprPLAccount_Sheet1.Cells(77, j).Text = Val(dtTemp.Rows(0)("IGSTPaid").ToString())
            sprPLAccount_Sheet1.Cells(78, j).Text = Val(dtTemp.Rows(0)("UGSTPaid").ToString())
            sprPLAccount_Sheet1.Cells(79, j).Text = Val(dtTemp.Rows(0)("AnyOtherRatePaid").ToString())

            sprPLAccount_Sheet1.Cells(81, j).Text = Val(dtTemp.Rows(0)("AuditFee").ToString())
            ' The other-expenses detail table is cleared before the row 82 total is written. Its
            ' rows carry the Tag of label cell 82 in column 5.
            dtPL_OthEx.Clear()
            If dtTemp.Rows(0)("OtherExpences").ToString() <> "" Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & strFY.ToString() & "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "')"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                For intM = 0 To dt1.Rows.Count - 1
                    Dim drTempPL_OthEx As DataRow = dtPL_OthEx.NewRow
                    drTempPL_OthEx("AssesseeNo") = intAssesseeNo
                    drTempPL_OthEx("AY") = strAY
                    drTempPL_OthEx("Description") = Me.sprPLAccount_Sheet1.Cells(82, 5).Tag
                    drTempPL_OthEx("Col1") = dt1.Rows(intM)("Discription").ToString
                    drTempPL_OthEx("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    drTempPL_OthEx("ITRType") = "ITR-3"
                    dtPL_OthEx.Rows.Add(drTempPL_OthEx)
                Next
            End If

            ' The total is written after its detail lookup. The order is harmless here, because
            ' the lookup reads only dtTemp and not the sheet.
            sprPLAccount_Sheet1.Cells(82, j).Text = Val(dtTemp.Rows(0)("OtherExpences").ToString())

            ' The bad-debts detail comes from FinAmountDetails under its own header. Its rows
            ' carry the Tag of label cell 83.
            dtPL_BadD.Clear()
            If dtTemp.Rows(0)("BadDebts").ToString() <> "" Then
                strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & strFY.ToString() & "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "')"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                For intM = 0 To dt1.Rows.Count - 1
                    Dim drTempPL_OthBadD As DataRow = dtPL_BadD.NewRow
                    drTempPL_OthBadD("AssesseeNo") = intAssesseeNo
                    drTempPL_OthBadD("AY") = strAY
                    drTempPL_OthBadD("Description") = Me.sprPLAccount_Sheet1.Cells(83, 5).Tag
                    drTempPL_OthBadD("Col1") = dt1.Rows(intM)("Discription").ToString
                    drTempPL_OthBadD("Col2") = Val(dt1.Rows(intM)("Amount").ToString)
                    drTempPL_OthBadD("ITRType") = "ITR-3"
                    dtPL_BadD.Rows.Add(drTempPL_OthBadD)
                Next
            End If

            sprPLAccount_Sheet1.Cells(83, j).Text = Val(dtTemp.Rows(0)("BadDebts").ToString())

            ' Row 84 is written before the test below because that test reads the amount back from
            ' the sheet rather than from dtTemp.
            sprPLAccount_Sheet1.Cells(84, j).Text = Val(dtTemp.Rows(0)("BaddebtsOthersmorethanRsonelakh").ToString())
            dtPL_OthBadD.Clear()
            If Val(sprPLAccount_Sheet1.Cells(84, j).Value) <> 0 Then
                ' This lookup reads IT_TablePrint rather than FinAmountDetails. It matches that
                ' table's AY column against strFY and Description against PLBaddbts, and it does
                ' not filter by business.
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strFY & "' and Description='PLBaddbts'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                For intM = 0 To dt1.Rows.Count - 1
                    Dim drTempPL_OthBadD As DataRow = dtPL_OthBadD.NewRow
                    drTempPL_OthBadD("AssesseeNo") = intAssesseeNo
                    drTempPL_OthBadD("AY") = strAY
                    drTempPL_OthBadD("Description") = Me.sprPLAccount_Sheet1.Cells(84, 5).Tag
                    ' Source columns are shifted when copied. Col1 stays Col1, and Col3 to Col7
                    ' move into Col2 to Col6. Col8 passes through EncodeState into Col7, and Col9
                    ' and Col10 become Col8 and Col9. Source Col2 lands last, in Col10. These
                    ' values stay as text, with no Val.
                    drTempPL_OthBadD("Col1") = dt1.Rows(intM)("Col1").ToString
                    drTempPL_OthBadD("Col2") = dt1.Rows(intM)("Col3").ToString
                    drTempPL_OthBadD("Col3") = dt1.Rows(intM)("Col4").ToString
                    drTempPL_OthBadD("Col4") = dt1.Rows(intM)("Col5").ToString
                    drTempPL_OthBadD("Col5") = dt1.Rows(intM)("Col6").ToString
                    drTempPL_OthBadD("Col6") = dt1.Rows(intM)("Col7").ToString
                    drTempPL_OthBadD("Col7") = EncodeState(dt1.Rows(intM)("Col8").ToString)
                    drTempPL_OthBadD("Col8") = dt1.Rows(intM)("Col9").ToString
                    drTempPL_OthBadD("Col9") = dt1.Rows(intM)("Col10").ToString
                    drTempPL_OthBadD("Col10") = dt1.Rows(intM)("Col2").ToString
                    drTempPL_OthBadD("ITRType") = "ITR-3"
                    dtPL_OthBadD.Rows.Add(drTempPL_OthBadD)
                Next
            End If


            ' Row 85 is written straight from the aggregate and has no detail lookup.
            sprPLAccount_Sheet1.Cells(85, j).Text = Val(dtTemp.Rows(0)("BaddebtsOtherslessthanRsonelakh").ToString())

            ' Provisions go on rows 87 and 88, interest on rows 91 and 92, and depreciation on row
            ' 94.
            sprPLAccount_Sheet1.Cells(87, j).Text = Val(dtTemp.Rows(0)("ProvisionForBadDebts").ToString())
            sprPLAccount_Sheet1.Cells(88, j).Text = Val(dtTemp.Rows(0)("OtherProvision").ToString())

            sprPLAccount_Sheet1.Cells(91, j).Text = Val(dtTemp.Rows(0)("InterestAmount").ToString())
            sprPLAccount_Sheet1.Cells(92, j).Text = Val(dtTemp.Rows(0)("InterestOthers").ToString())
            sprPLAccount_Sheet1.Cells(94, j).Text = Val(dtTemp.Rows(0)("DepreciationAmount").ToString())

            ' Tax provisions take rows 96 and 97, both copied from the aggregate row through Val.
            sprPLAccount_Sheet1.Cells(96, j).Text = Val(dtTemp.Rows(0)("ProvisionForCurrentTax").ToString())
            sprPLAccount_Sheet1.Cells(97, j).Text = Val(dtTemp.Rows(0)("ProfitForDeferredTax").ToString())

            ' The balance brought forward goes on row 99 and the transfer to reserves on row 101.
            sprPLAccount_Sheet1.Cells(99, j).Text = Val(dtTemp.Rows(0)("BalanceBFFromPreviousYear").ToString())
            sprPLAccount_Sheet1.Cells(101, j).Text = Val(dtTemp.Rows(0)("TransferToReserveSurplus").ToString())

            ' These rows add the financial-statement sums onto the totals the first loop left in
            ' the same cells, which is why the zeroing and the loop must come before this point.
            ' Example: 44AD businesses adding 500000 to row 104, plus a PL_44AD_acgr sum of 20000,
            ' leave 520000. Each line reads the cell's Value and writes its Text.
            sprPLAccount_Sheet1.Cells(104, j).Text = Val(sprPLAccount_Sheet1.Cells(104, j).Value) + Val(dtTemp.Rows(0)("PL_44AD_acgr").ToString())
            sprPLAccount_Sheet1.Cells(105, j).Text = Val(sprPLAccount_Sheet1.Cells(105, j).Value) + Val(dtTemp.Rows(0)("PL_44AD_othgr").ToString())
            sprPLAccount_Sheet1.Cells(108, j).Text = Val(sprPLAccount_Sheet1.Cells(108, j).Value) + Val(dtTemp.Rows(0)("PL_44AD_6per").ToString())
            sprPLAccount_Sheet1.Cells(109, j).Text = Val(sprPLAccount_Sheet1.Cells(109, j).Value) + Val(dtTemp.Rows(0)("PL_44AD_8per").ToString())

            sprPLAccount_Sheet1.Cells(112, j).Text = Val(sprPLAccount_Sheet1.Cells(112, j).Value) + Val(dtTemp.Rows(0)("PL_44ADA_gr").ToString())
            sprPLAccount_Sheet1.Cells(113, j).Text = Val(sprPLAccount_Sheet1.Cells(113, j).Value) + Val(dtTemp.Rows(0)("PL_44ADA").ToString())

            ' Rows 117 to 120 combine the loop's specified and non-44AD business figures with
            ' GrossReceiptsAcc, GrossReceiptsOth, GrossProfit and ExpencesPY.
            sprPLAccount_Sheet1.Cells(117, j).Text = Val(sprPLAccount_Sheet1.Cells(117, j).Value) + Val(dtTemp.Rows(0)("GrossReceiptsAcc").ToString())
            sprPLAccount_Sheet1.Cells(118, j).Text = Val(sprPLAccount_Sheet1.Cells(118, j).Value) + Val(dtTemp.Rows(0)("GrossReceiptsOth").ToString())
            sprPLAccount_Sheet1.Cells(119, j).Text = Val(sprPLAccount_Sheet1.Cells(119, j).Value) + Val(dtTemp.Rows(0)("GrossProfit").ToString())
            sprPLAccount_Sheet1.Cells(120, j).Text = Val(sprPLAccount_Sheet1.Cells(120, j).Value) + Val(dtTemp.Rows(0)("ExpencesPY").ToString())

            ' Profession rows 124 to 127 add the professional sums, and rows 131 to 133 below add
            ' the speculation sums, each onto the loop's running totals.
            sprPLAccount_Sheet1.Cells(124, j).Text = Val(sprPLAccount_Sheet1.Cells(124, j).Value) + Val(dtTemp.Rows(0)("PL_profe_gr_ac").ToString())
            sprPLAccount_Sheet1.Cells(125, j).Text = Val(sprPLAccount_Sheet1.Cells(125, j).Value) + Val(dtTemp.Rows(0)("GrossReceiptsProfession").ToString())
            sprPLAccount_Sheet1.Cells(126, j).Text = Val(sprPLAccount_Sheet1.Cells(126, j).Value) + Val(dtTemp.Rows(0)("GrossProfitProfession").ToString())
            sprPLAccount_Sheet1.Cells(127, j).Text = Val(sprPLAccount_Sheet1.Cells(127, j).Value) + Val(dtTemp.Rows(0)("ExpencesPYProfession").ToString())

            sprPLAccount_Sheet1.Cells(131, j).Text = Val(sprPLAccount_Sheet1.Cells(131, j).Value) + Val(dtTemp.Rows(0)("PL_spe_gr").ToString())
            sprPLAccount_Sheet1.Cells(132, j).Text = Val(sprPLAccount_Sheet1.Cells(132, j).Value) + Val(dtTemp.Rows(0)("PL_spe_profit").ToString())
            sprPLAccount_Sheet1.Cells(133, j).Text = Val(sprPLAccount_Sheet1.Cells(133, j).Value) + Val(dtTemp.Rows(0)("PL_spe_exp").ToString())

            ' The change handlers are called directly, with Nothing for sender and event
            ' arguments, so they run only after every cell is filled and can recompute dependent
            ' figures. They run in the same order as on the early-exit path: manufacturing, then
            ' trading, then P&L.
            sprManu_Ac_Ind_Change(Nothing, Nothing)
            sprTrading_Change(Nothing, Nothing)
            sprPLAccount_Change(Nothing, Nothing)
        End If
    End Sub
    
End Class
