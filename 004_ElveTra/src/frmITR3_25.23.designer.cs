namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;

    public partial class frmITR3_25 : Form
    {
        private void FillSchedulePL()
        {
            short shortI = 6;
            DataRow dr;

            sprPLAccount_Sheet1.Cells[0x68, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x69, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x6a, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x6b, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x6d, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[110, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[111, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x71, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x72, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x73, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x74, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x75, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[120, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x79, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x7a, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x7b, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x7c, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x80, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x81, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[130, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x83, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x87, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x88, shortI].Value = 0;
            sprPLAccount_Sheet1.Cells[0x89, shortI].Value = 0;

            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection,A.BusOrProfNature from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " ";
            DataTable tempRs = Connect.GetTable(TPITRMod1.strsql);
            for (short i = 0, loopTo = checked((short)(tempRs.Rows.Count - 1)); i <= loopTo; i = checked((short)(i + 1)))
            {
                string strBusiness;
                {
                    strBusiness = Strings.UCase(tempRs.Rows[i]["Business"].ToString());
                    if (Operators.CompareString(strBusiness, "44AD DETAILS", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[0x68, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x68, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["AccountGTO"].ToString());
                        sprPLAccount_Sheet1.Cells[0x69, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x69, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["CashRecp44AD"].ToString());
                        if (Conversion.Val(tempRs.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()))
                        {
                            sprPLAccount_Sheet1.Cells[0x6a, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x6a, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(tempRs.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(tempRs.Rows[i]["CashRecp44AD"].ToString());
                        }
                        else
                        {
                            sprPLAccount_Sheet1.Cells[0x6a, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x6a, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(tempRs.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(tempRs.Rows[i]["CashRecp44AD"].ToString());
                        }
                        if (Conversion.Val(tempRs.Rows[i]["Account6per"].ToString()) > Conversion.Val(tempRs.Rows[i]["GTO6PerAbove"].ToString()))
                        {
                            sprPLAccount_Sheet1.Cells[109, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["Account6per"].ToString());
                        }
                        else
                        {
                            sprPLAccount_Sheet1.Cells[109, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GTO6PerAbove"].ToString());
                        }
                        if (Conversion.Val(tempRs.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(tempRs.Rows[i]["GTO8PerAbove"].ToString()))
                        {
                            sprPLAccount_Sheet1.Cells[110, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["DeemedProfit"].ToString());
                        }
                        else
                        {
                            sprPLAccount_Sheet1.Cells[110, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GTO8PerAbove"].ToString());
                        }

                        continue;
                    }

                    if (Operators.CompareString(strBusiness, "44ADA DETAILS", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[0x71, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x71, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["AccountGTO"].ToString());
                        sprPLAccount_Sheet1.Cells[0x72, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x72, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["CashRecp44ADA"].ToString());
                        if (Conversion.Val(tempRs.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()))
                        {
                            sprPLAccount_Sheet1.Cells[0x73, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x73, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(tempRs.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(tempRs.Rows[i]["CashRecp44ADA"].ToString());
                        }
                        else
                        {
                            sprPLAccount_Sheet1.Cells[0x73, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x73, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(tempRs.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(tempRs.Rows[i]["CashRecp44ADA"].ToString());
                        }
                        if (Conversion.Val(tempRs.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(tempRs.Rows[i]["NetProfit44AD"].ToString()))
                        {
                            sprPLAccount_Sheet1.Cells[0x75, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x75, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["Deemedprofit"].ToString());
                            continue;
                        }

                        sprPLAccount_Sheet1.Cells[0x75, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x75, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["NetProfit44AD"].ToString());
                    }
                    else if (Operators.CompareString(strBusiness, "44AE DETAILS", false) == 0)
                    {
                        continue;
                    }
                    else
                    {
                        string strbusinessprofessionnature;
                        strbusinessprofessionnature = tempRs.Rows[i]["BusOrProfNature"].ToString();
                        if (Operators.CompareString(strbusinessprofessionnature, "Speculation Business", false) == 0)
                        {
                            sprPLAccount_Sheet1.Cells[0x87, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x87, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString());
                            sprPLAccount_Sheet1.Cells[0x88, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x88, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossProfit"].ToString());
                            sprPLAccount_Sheet1.Cells[0x89, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x89, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["Expences"].ToString());
                        }
                        else if (Operators.CompareString(strbusinessprofessionnature, "Specified Business", false) == 0)
                        {
                            sprPLAccount_Sheet1.Cells[0x79, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x79, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[0x7a, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7a, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(tempRs.Rows[i]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[0x7b, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7b, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossProfit"].ToString());
                            sprPLAccount_Sheet1.Cells[0x7c, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7c, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["Expences"].ToString());
                        }
                        else
                        {
                            string strauditsection = tempRs.Rows[i]["AuditSection"].ToString();
                            if (Operators.CompareString(strauditsection, "Business not u/s 44AD", false) == 0)
                            {
                                sprPLAccount_Sheet1.Cells[0x79, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x79, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceiptsacPayee"].ToString());
                                sprPLAccount_Sheet1.Cells[0x7a, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7a, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(tempRs.Rows[i]["GrossReceiptsacPayee"].ToString());
                                sprPLAccount_Sheet1.Cells[0x7b, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7b, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossProfit"].ToString());
                                sprPLAccount_Sheet1.Cells[0x7c, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7c, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["Expences"].ToString());
                            }
                            else if (Operators.CompareString(strauditsection, "Profession not u/s 44ADA", false) == 0)
                            {
                                sprPLAccount_Sheet1.Cells[0x80, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x80, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceiptsacPayee"].ToString());
                                sprPLAccount_Sheet1.Cells[0x81, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x81, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(tempRs.Rows[i]["GrossReceiptsacPayee"].ToString());
                                sprPLAccount_Sheet1.Cells[130, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["GrossProfit"].ToString());
                                sprPLAccount_Sheet1.Cells[0x83, shortI].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x83, shortI].Value)) + Conversion.Val(tempRs.Rows[i]["Expences"].ToString());
                            }
                        }
                    }
                }
            }

            TPITRMod1.strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "'";
            if (checked((short)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()))) <= 0)
            {
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
            }
            else
            {
                TPITRMod1.strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid,SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid,SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee,SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession, sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr ,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr ,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "'";
                tempRs = Connect.GetTable(TPITRMod1.strsql);
                if (tempRs.Rows.Count > 0)
                {
                    sprManuAc_Sheet1.Cells[1, shortI].Value = Conversion.Val(tempRs.Rows[0]["OpeningStockRawMaterial"].ToString());
                    sprManuAc_Sheet1.Cells[2, shortI].Value = Conversion.Val(tempRs.Rows[0]["OpeningStockWork"].ToString());
                    sprManuAc_Sheet1.Cells[4, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_Purchase"].ToString());
                    sprManuAc_Sheet1.Cells[5, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_DirectWages"].ToString());
                    sprManuAc_Sheet1.Cells[7, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_Carriageinward"].ToString());
                    sprManuAc_Sheet1.Cells[8, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_Power"].ToString());
                    sprManuAc_Sheet1.Cells[9, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_OtherDirect"].ToString());
                    sprManuAc_Sheet1.Cells[12, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_Indirectwages"].ToString());
                    sprManuAc_Sheet1.Cells[13, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_FactoryRent"].ToString());
                    sprManuAc_Sheet1.Cells[14, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_FactoryInsu"].ToString());
                    sprManuAc_Sheet1.Cells[15, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_FactoryFuel"].ToString());
                    sprManuAc_Sheet1.Cells[16, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_FactoryGen"].ToString());
                    sprManuAc_Sheet1.Cells[17, shortI].Value = Conversion.Val(tempRs.Rows[0]["manu_Depreciation"].ToString());
                    sprManuAc_Sheet1.Cells[21, shortI].Value = Conversion.Val(tempRs.Rows[0]["ClosingStockRawMaterial"].ToString());
                    sprManuAc_Sheet1.Cells[22, shortI].Value = Conversion.Val(tempRs.Rows[0]["ClosingStockWork"].ToString());
                    sprTrading_Sheet1.Cells[2, shortI].Value = Conversion.Val(tempRs.Rows[0]["Salesofgoods"].ToString());
                    sprTrading_Sheet1.Cells[3, shortI].Value = Conversion.Val(tempRs.Rows[0]["Salesofservices"].ToString());
                    sprTrading_Sheet1.Cells[4, shortI].Value = Conversion.Val(tempRs.Rows[0]["Otheroperating"].ToString());
                    dtPL_TR_OOR.Clear();
                    if (Conversion.Val(tempRs.Rows[0]["Otheroperating"].ToString()) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' AND FY='" + Conversions.ToString(TPITRMod1.strFY) + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            intM = 0;
                            short loopTo11;
                            loopTo11 = checked((short)(dt1.Rows.Count - 1));
                            for (intM = (short)0; intM <= loopTo11; intM = checked((short)(intM + 1)))
                            {
                                dr = dtPL_TR_OOR.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x4, 0x5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_TR_OOR.Rows.Add(dr);
                            }
                        }
                    }
                    sprTrading_Sheet1.Cells[6, shortI].Value = Conversion.Val(tempRs.Rows[0]["GrossProfession"].ToString());
                    sprTrading_Sheet1.Cells[8, shortI].Value = Conversion.Val(tempRs.Rows[0]["UnionExciseDuties"].ToString());
                    sprTrading_Sheet1.Cells[9, shortI].Value = Conversion.Val(tempRs.Rows[0]["ServiceTax"].ToString());
                    sprTrading_Sheet1.Cells[10, shortI].Value = Conversion.Val(tempRs.Rows[0]["VAT"].ToString());
                    sprTrading_Sheet1.Cells[11, shortI].Value = Conversion.Val(tempRs.Rows[0]["CGST"].ToString());
                    sprTrading_Sheet1.Cells[12, shortI].Value = Conversion.Val(tempRs.Rows[0]["SGST"].ToString());
                    sprTrading_Sheet1.Cells[13, shortI].Value = Conversion.Val(tempRs.Rows[0]["IGST"].ToString());
                    sprTrading_Sheet1.Cells[14, shortI].Value = Conversion.Val(tempRs.Rows[0]["UGST"].ToString());
                    sprTrading_Sheet1.Cells[15, shortI].Value = Conversion.Val(tempRs.Rows[0]["AnyOtherDuty"].ToString());
                    sprTrading_Sheet1.Cells[18, shortI].Value = Conversion.Val(tempRs.Rows[0]["ClosingStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[20, shortI].Value = Conversion.Val(tempRs.Rows[0]["OpeningStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[21, shortI].Value = Conversion.Val(tempRs.Rows[0]["Purchases"].ToString());
                    sprTrading_Sheet1.Cells[23, shortI].Value = Conversion.Val(tempRs.Rows[0]["tra_Carriageinward"].ToString());
                    sprTrading_Sheet1.Cells[24, shortI].Value = Conversion.Val(tempRs.Rows[0]["tra_power"].ToString());
                    sprTrading_Sheet1.Cells[25, shortI].Value = Conversion.Val(tempRs.Rows[0]["tra_otherExpe"].ToString());
                    dtPL_TR_ODE.Clear();
                    if (Conversion.Val(tempRs.Rows[0]["tra_otherExpe"].ToString()) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' AND FY='" + Conversions.ToString(TPITRMod1.strFY) + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            intM = 0;
                            short loopTo12;
                            loopTo12 = checked((short)(dt1.Rows.Count - 1));
                            for (intM = (short)0; intM <= loopTo12; intM = checked((short)(intM + 1)))
                            {
                                dr = dtPL_TR_ODE.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x19, 0x5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_TR_ODE.Rows.Add(dr);
                            }
                        }
                    }
                    sprTrading_Sheet1.Cells[28, shortI].Value = Conversion.Val(tempRs.Rows[0]["CustomDuty"].ToString());
                    sprTrading_Sheet1.Cells[29, shortI].Value = Conversion.Val(tempRs.Rows[0]["CounterVailingDuty"].ToString());
                    sprTrading_Sheet1.Cells[30, shortI].Value = Conversion.Val(tempRs.Rows[0]["SpecialAdditionalDuty"].ToString());
                    sprTrading_Sheet1.Cells[31, shortI].Value = Conversion.Val(tempRs.Rows[0]["UnionExciseDutyOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[32, shortI].Value = Conversion.Val(tempRs.Rows[0]["ServiceTaxOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[33, shortI].Value = Conversion.Val(tempRs.Rows[0]["VATOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[34, shortI].Value = Conversion.Val(tempRs.Rows[0]["CGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[35, shortI].Value = Conversion.Val(tempRs.Rows[0]["SGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[36, shortI].Value = Conversion.Val(tempRs.Rows[0]["IGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[37, shortI].Value = Conversion.Val(tempRs.Rows[0]["UGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[38, shortI].Value = Conversion.Val(tempRs.Rows[0]["AnyOtherTaxPaid"].ToString());
                    sprTrading_Sheet1.Cells[42, shortI].Value = Conversion.Val(tempRs.Rows[0]["IntraDayTurnover"].ToString());                                            
                    sprTrading_Sheet1.Cells[43, shortI].Value = Conversion.Val(tempRs.Rows[0]["IntraDayIncome"].ToString());
                    sprPLAccount_Sheet1.Cells[2, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Rent"].ToString()));
                    sprPLAccount_Sheet1.Cells[3, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["CommissionOthIncome"].ToString()));
                    sprPLAccount_Sheet1.Cells[4, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Dividend"].ToString()));
                    sprPLAccount_Sheet1.Cells[5, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Interest"].ToString()));
                    sprPLAccount_Sheet1.Cells[6, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString()));
                    sprPLAccount_Sheet1.Cells[7, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfitOnSaleOnInvest"].ToString()));
                    sprPLAccount_Sheet1.Cells[8, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString()));
                    sprPLAccount_Sheet1.Cells[9, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfitOnCurrencyFluctuation"].ToString()));
                    sprPLAccount_Sheet1.Cells[10, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Inv_FMV"].ToString()));
                    sprPLAccount_Sheet1.Cells[11, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["AgricultureIncome"].ToString()));
                    sprPLAccount_Sheet1.Cells[12, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["AnyOtherIncome"].ToString()));
                    dtPL_AOI.Clear();
                    if (Operators.CompareString(tempRs.Rows[0]["AnyOtherIncome"].ToString(), "", false) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' AND FY='" + Conversions.ToString(TPITRMod1.strFY) + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            intM = 0;
                            short loopTo13;
                            loopTo13 = checked((short)(dt1.Rows.Count - 1));
                            for (intM = (short)0; intM <= loopTo13; intM = checked((short)(intM + 1)))
                            {
                                dr = dtPL_AOI.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x52, 0x5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_AOI.Rows.Add(dr);
                            }
                        }
                    }
                    sprPLAccount_Sheet1.Cells[15, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Freight"].ToString()));
                    sprPLAccount_Sheet1.Cells[16, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Consumption"].ToString()));
                    sprPLAccount_Sheet1.Cells[17, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["PowerAndFuel"].ToString()));
                    sprPLAccount_Sheet1.Cells[18, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Rents"].ToString()));
                    sprPLAccount_Sheet1.Cells[19, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["RepairsToBuilding"].ToString()));
                    sprPLAccount_Sheet1.Cells[20, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["RepairsToMachinery"].ToString()));
                    sprPLAccount_Sheet1.Cells[22, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["SalaryAndWages"].ToString()));
                    sprPLAccount_Sheet1.Cells[23, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Bonus"].ToString()));
                    sprPLAccount_Sheet1.Cells[24, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Reimbursement"].ToString()));
                    sprPLAccount_Sheet1.Cells[25, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["LeaveEncashment"].ToString()));
                    sprPLAccount_Sheet1.Cells[26, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["LeaveTravelBenefit"].ToString()));
                    sprPLAccount_Sheet1.Cells[27, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ContributionToSuperAnnuation"].ToString()));
                    sprPLAccount_Sheet1.Cells[28, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ContributionToRecgPF"].ToString()));
                    sprPLAccount_Sheet1.Cells[29, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ContributionToGradutyFund"].ToString()));
                    sprPLAccount_Sheet1.Cells[30, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ContributionToOtherFund"].ToString()));
                    sprPLAccount_Sheet1.Cells[31, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["AnyOtherBenefit"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x22, shortI].Text = tempRs.Rows[0]["AmountIfYes"].ToString();
                    if (Conversion.Val(tempRs.Rows[0]["AmountIfYes"].ToString()) > 0)
                    {
                        sprPLAccount_Sheet1.Cells[0x21, shortI].Text = "Yes";
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[0x21, shortI].Text = "No";
                    }

                    sprPLAccount_Sheet1.Cells[0x24, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["MedicalInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x25, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["LIP"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x26, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["KeyMansInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x27, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["OtherInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x29, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["WorkExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x2a, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Entertainment"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x2b, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Hospitality"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x2c, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Conference"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x2d, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["SalesAndPromotion"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x2e, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Advertisement"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x30, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["CommissionPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x31, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["CommissionOthers"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x34, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["RoyaltyPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x35, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["RoyaltyWork"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x38, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfesionalPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x39, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfesionalWork"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x3b, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["HotelBoarding"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x3c, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["TravelingExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x3d, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Foreignexpenses"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x3e, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ConveyanceExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x3f, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["TelephoneExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x40, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["GuestHouseExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x41, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ClubExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x42, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["FestivalCelebrationExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x43, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ScholarShip"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x44, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Gift"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x45, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["Donation"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x47, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["UnionExciseDutyTaxPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x48, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ServiceTaxPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x49, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["VATPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x4a, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["CessPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x4b, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["CGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x4c, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["SGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x4d, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["IGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x4e, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["UGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x4f, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["AnyOtherRatePaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x51, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["AuditFee"].ToString()));
                    dtPL_OthEx.Clear();
                    if (Operators.CompareString(tempRs.Rows[0]["OtherExpences"].ToString(), "", false) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' AND FY='" + Conversions.ToString(TPITRMod1.strFY) + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            intM = 0;
                            short loopTo14;
                            loopTo14 = checked((short)(dt1.Rows.Count - 1));
                            for (intM = (short)0; intM <= loopTo14; intM = checked((short)(intM + 1)))
                            {
                                dr = dtPL_OthEx.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x52, 0x5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(dr);
                            }
                        }
                    }
                    sprPLAccount_Sheet1.Cells[0x52, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["OtherExpences"].ToString()));
                    dtPL_BadD.Clear();
                    if (Operators.CompareString(tempRs.Rows[0]["BadDebts"].ToString(), "", false) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' AND FY='" + Conversions.ToString(TPITRMod1.strFY) + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + Conversions.ToString(TPITRMod1.strFY) + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            intM = 0;
                            short loopTo15;
                            loopTo15 = checked((short)(dt1.Rows.Count - 1));
                            for (intM = (short)0; intM <= loopTo15; intM = checked((short)(intM + 1)))
                            {
                                dr = dtPL_BadD.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x53, 0x5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_BadD.Rows.Add(dr);
                            }
                        }
                    }
                    sprPLAccount_Sheet1.Cells[0x53, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["BadDebts"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x54, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["BaddebtsOthersmorethanRsonelakh"].ToString()));
                    dtPL_OthBadD.Clear();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x54, shortI].Value)) != 0)
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            intM = 0;
                            short loopTo16;
                            loopTo16 = checked((short)(dt1.Rows.Count - 1));
                            for (intM = (short)0; intM <= loopTo16; intM = checked((short)(intM + 1)))
                            {
                                dr = dtPL_OthBadD.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x54, 0x5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                                dr["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                                dr["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                                dr["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                                dr["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                                dr["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                                dr["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                                dr["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                                dr["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                                dr["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                                dr["ITRType"] = "ITR-3";
                                dtPL_OthBadD.Rows.Add(dr);
                            }
                        }

                    }
                    sprPLAccount_Sheet1.Cells[0x55, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["BaddebtsOtherslessthanRsonelakh"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x57, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProvisionForBadDebts"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x58, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["OtherProvision"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x5b, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["InterestAmount"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x5c, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["InterestOthers"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x5e, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["DepreciationAmount"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x60, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProvisionForCurrentTax"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x61, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["ProfitForDeferredTax"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x63, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["BalanceBFFromPreviousYear"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x65, shortI].Text = Conversions.ToString(Conversion.Val(tempRs.Rows[0]["TransferToReserveSurplus"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x68, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x68, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44AD_acgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x69, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x69, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44AD_Cash"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x6a, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x6a, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44AD_othgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x6d, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x6d, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44AD_6per"].ToString()));
                    sprPLAccount_Sheet1.Cells[110, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44AD_8per"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x71, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x71, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44ADA_acgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x72, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x72, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44ADA_Cash"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x73, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x73, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44ADA_othgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x74, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x74, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44ADA_gr"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x75, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x75, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_44ADA"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x79, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x79, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["GrossReceiptsAcc"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x7a, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7a, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["GrossReceiptsOth"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x7b, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7b, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["GrossProfit"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x7c, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x7c, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["ExpencesPY"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x80, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x80, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_profe_gr_ac"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x81, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x81, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["GrossReceiptsProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[130, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["GrossProfitProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x83, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x83, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["ExpencesPYProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x87, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x87, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_spe_gr"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x88, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x88, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_spe_profit"].ToString()));
                    sprPLAccount_Sheet1.Cells[0x89, shortI].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0x89, shortI].Value)) + Conversion.Val(tempRs.Rows[0]["PL_spe_exp"].ToString()));

                    sprManu_Ac_Ind_Change(null, null);
                    sprTrading_Change(null, null);
                    sprPLAccount_Change(null, null);
                }
            }
        }
    }
}
