using System.Data;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		void FillSchedulePL()
{
	short row;
	short a;
	DataTable dt;
	
	a = 6;
	sprPLAccount_Sheet1.Cells[109, a].Value = 0;
	sprPLAccount_Sheet1.Cells[110, a].Value = 0;
	sprPLAccount_Sheet1.Cells[111, a].Value = 0;
	sprPLAccount_Sheet1.Cells[112, a].Value = 0;
	sprPLAccount_Sheet1.Cells[114, a].Value = 0;
	sprPLAccount_Sheet1.Cells[115, a].Value = 0;
	sprPLAccount_Sheet1.Cells[116, a].Value = 0;
	sprPLAccount_Sheet1.Cells[118, a].Value = 0;
	sprPLAccount_Sheet1.Cells[119, a].Value = 0;
	sprPLAccount_Sheet1.Cells[120, a].Value = 0;
	sprPLAccount_Sheet1.Cells[121, a].Value = 0;
	sprPLAccount_Sheet1.Cells[122, a].Value = 0;
	sprPLAccount_Sheet1.Cells[123, a].Value = 0;
	sprPLAccount_Sheet1.Cells[125, a].Value = 0;
	sprPLAccount_Sheet1.Cells[126, a].Value = 0;
	sprPLAccount_Sheet1.Cells[127, a].Value = 0;
	sprPLAccount_Sheet1.Cells[128, a].Value = 0;
	sprPLAccount_Sheet1.Cells[129, a].Value = 0;
	sprPLAccount_Sheet1.Cells[130, a].Value = 0;
	sprPLAccount_Sheet1.Cells[132, a].Value = 0;
	sprPLAccount_Sheet1.Cells[133, a].Value = 0;
	sprPLAccount_Sheet1.Cells[134, a].Value = 0;
	sprPLAccount_Sheet1.Cells[135, a].Value = 0;
	sprPLAccount_Sheet1.Cells[136, a].Value = 0;
	sprPLAccount_Sheet1.Cells[137, a].Value = 0;
	sprPLAccount_Sheet1.Cells[140, a].Value = 0;
	sprPLAccount_Sheet1.Cells[141, a].Value = 0;
	sprPLAccount_Sheet1.Cells[142, a].Value = 0;
	Modules.TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + Modules.TPITRMod1.strAY.Replace("'", "''") + "' and A.AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " ";
	dt = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
	for (row = 0; row <= dt.Rows.Count - 1; row++)
	{
		switch (Strings.UCase(dt.Rows[row]["Business"] + ""))
		{
			case "44AD DETAILS":
				sprPLAccount_Sheet1.Cells[109, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, a].Value) + Conversion.Val(dt.Rows[row]["AccountGTO"] + "");
				sprPLAccount_Sheet1.Cells[110, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, a].Value) + Conversion.Val(dt.Rows[row]["CashRecp44AD"] + "");
				if (Conversion.Val(dt.Rows[row]["TotalTurnOver"] + "") < Conversion.Val(dt.Rows[row]["GrossReceipts"] + ""))
				{
					sprPLAccount_Sheet1.Cells[111, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, a].Value) + Conversion.Val(dt.Rows[row]["GrossReceipts"] + "") - Conversion.Val(dt.Rows[row]["AccountGTO"] + "") - Conversion.Val(dt.Rows[row]["CashRecp44AD"] + "");
				}
				else
				{
					sprPLAccount_Sheet1.Cells[111, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, a].Value) + Conversion.Val(dt.Rows[row]["TotalTurnOver"] + "") - Conversion.Val(dt.Rows[row]["AccountGTO"] + "") - Conversion.Val(dt.Rows[row]["CashRecp44AD"] + "") ;
				}
				if (Conversion.Val(dt.Rows[row]["Account6per"] + "") > Conversion.Val(dt.Rows[row]["GTO6PerAbove"] + ""))
				{
					sprPLAccount_Sheet1.Cells[114, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, a].Value) + Conversion.Val(dt.Rows[row]["Account6per"] + "");
				}
				else
				{
					sprPLAccount_Sheet1.Cells[114, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, a].Value) + Conversion.Val(dt.Rows[row]["GTO6PerAbove"] + "");
				}
				if (Conversion.Val(dt.Rows[row]["DeemedProfit"] + "") > Conversion.Val(dt.Rows[row]["GTO8PerAbove"] + ""))
				{
					sprPLAccount_Sheet1.Cells[115, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, a].Value) + Conversion.Val(dt.Rows[row]["DeemedProfit"] + "");
				}
				else
				{
					sprPLAccount_Sheet1.Cells[115, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, a].Value) + Conversion.Val(dt.Rows[row]["GTO8PerAbove"] + "");
				};
				break;
			case "44ADA DETAILS":
				sprPLAccount_Sheet1.Cells[118, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[118, a].Value) + Conversion.Val(dt.Rows[row]["AccountGTO"] + "");
				sprPLAccount_Sheet1.Cells[119, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[119, a].Value) + Conversion.Val(dt.Rows[row]["CashRecp44ADA"] + "");
				if (Conversion.Val(dt.Rows[row]["TotalTurnOver"] + "") < Conversion.Val(dt.Rows[row]["GrossReceipts"] + ""))
				{
					sprPLAccount_Sheet1.Cells[120, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, a].Value) + Conversion.Val(dt.Rows[row]["GrossReceipts"] + "") - Conversion.Val(dt.Rows[row]["AccountGTO"] + "") - Conversion.Val(dt.Rows[row]["CashRecp44ADA"] + "") ;
				}
				else
				{
					sprPLAccount_Sheet1.Cells[120, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, a].Value) + Conversion.Val(dt.Rows[row]["TotalTurnOver"] + "") - Conversion.Val(dt.Rows[row]["AccountGTO"] + "") - Conversion.Val(dt.Rows[row]["CashRecp44ADA"] + "");
				}
				if (Conversion.Val(dt.Rows[row]["DeemedProfit"] + "") > Conversion.Val(dt.Rows[row]["NetProfit44AD"] + ""))
				{
					sprPLAccount_Sheet1.Cells[122, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, a].Value) + Conversion.Val(dt.Rows[row]["Deemedprofit"] + "");
				}
				else
				{
					sprPLAccount_Sheet1.Cells[122, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, a].Value) + Conversion.Val(dt.Rows[row]["NetProfit44AD"] + "");
				};
				break;
			case "44AE DETAILS":
				break;
			default:
				switch (dt.Rows[row]["AuditSection"] + "")
				{
					case "Business not u/s 44AD":
						//For Profit
						sprPLAccount_Sheet1.Cells[126, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[126, a].Value) + Conversion.Val(dt.Rows[row]["GrossReceiptsacPayee"] + "");
						sprPLAccount_Sheet1.Cells[127, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[127, a].Value) + Conversion.Val(dt.Rows[row]["GrossReceipts"] + "") - Conversion.Val(dt.Rows[row]["GrossReceiptsacPayee"] + "") ;
						sprPLAccount_Sheet1.Cells[128, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, a].Value) + Conversion.Val(dt.Rows[row]["GrossProfit"] + "");
						sprPLAccount_Sheet1.Cells[129, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, a].Value) + Conversion.Val(dt.Rows[row]["Expences"] + "");
						break;
					case "Profession not u/s 44ADA":
						sprPLAccount_Sheet1.Cells[133, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[133, a].Value) + Conversion.Val(dt.Rows[row]["GrossReceiptsacPayee"] + "");
						sprPLAccount_Sheet1.Cells[134, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[134, a].Value) + Conversion.Val(dt.Rows[row]["GrossReceipts"] + "") - Conversion.Val(dt.Rows[row]["GrossReceiptsacPayee"] + "");
						sprPLAccount_Sheet1.Cells[135, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, a].Value) + Conversion.Val(dt.Rows[row]["GrossProfit"] + "");
						sprPLAccount_Sheet1.Cells[136, a].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, a].Value) + Conversion.Val(dt.Rows[row]["Expences"] + "");
						break;
					default:
						break;
				}
				break;
		}
	}
    Modules.TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "'";
	if (Conversion.Val(Modules.Connect.Getsqlvalue(Modules.TPITRMod1.strsql)) <= 0)
	{
		sprManu_Ac_Ind_Change(null, null);
		sprTrading_Change(null, null);
		sprPLAccount_Change(null, null);
		return;
	}
	Modules.TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, SUM(RawMaterialCS) AS RawMaterialCS,SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SplAdditionalDuty) AS SplAdditionalDuty,SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight,SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery,SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund,SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp,SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp,SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, SUM(DeferredTaxProvision) AS DeferredTaxProvision,SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia , SUM(InterestOthersInIndia) AS InterestOthersInIndia,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossExpenses) AS GrossExpenses,sum(GrossProfit) as GrossProfit, SUM(NetProfit) AS NetProfit,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(GrossProfession) as GrossProfession, sum(ExpencesPYProfession) as ExpencesPYProfession,sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome "+ "FROM FinPLFirm WHERE AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " AND FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "'";
	dt =  Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
	if (dt.Rows.Count > 0)
	{
		sprManuAc_Sheet1.Cells[1, a].Value = Conversion.Val(dt.Rows[0]["RawMaterialOS"] + "") ;
		sprManuAc_Sheet1.Cells[2, a].Value = Conversion.Val(dt.Rows[0]["WorkInProgressOS"] + "") ;
		sprManuAc_Sheet1.Cells[4, a].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"] + "") ;
		sprManuAc_Sheet1.Cells[5, a].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"] + "") ;
		sprManuAc_Sheet1.Cells[7, a].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"] + "") ;
		sprManuAc_Sheet1.Cells[8, a].Value = Conversion.Val(dt.Rows[0]["manu_Power"] + "") ;
		sprManuAc_Sheet1.Cells[9, a].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"] + "") ;
		sprManuAc_Sheet1.Cells[12, a].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"] + "") ;
		sprManuAc_Sheet1.Cells[13, a].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"] + "") ;
		sprManuAc_Sheet1.Cells[14, a].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"] + "") ;
		sprManuAc_Sheet1.Cells[15, a].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"] + "") ;
		sprManuAc_Sheet1.Cells[16, a].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"] + "") ;
		sprManuAc_Sheet1.Cells[17, a].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"] + "") ;
		sprManuAc_Sheet1.Cells[21, a].Value = Conversion.Val(dt.Rows[0]["RawMaterialCS"] + "") ;
		sprManuAc_Sheet1.Cells[22, a].Value = Conversion.Val(dt.Rows[0]["WorkInProgressCS"] + "") ;
		sprTrading_Sheet1.Cells[2, a].Value = Conversion.Val(dt.Rows[0]["SaleOfGoods"] + "") ;
		sprTrading_Sheet1.Cells[3, a].Value = Conversion.Val(dt.Rows[0]["SaleOfService"] + "") ;
		sprTrading_Sheet1.Cells[4, a].Value = Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"] + "");
		
		dtPL_TR_OOR.Clear();
		if (Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"] + "") != 0)
		{
			Modules.TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Modules.TPITRMod1.intAssesseeNo + "' AND FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "')";
			dt1 = new DataTable();
			dt1 = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
			if (dt1.Rows.Count > 0)
			{
				i = 0;
				this.intM = 0;
				for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
				{
                    DataRow dr = dtPL_TR_OOR.NewRow();
					dr["AssesseeNo"] = Modules.TPITRMod1.intAssesseeNo;
					dr["AY"] = Modules.TPITRMod1.strAY;
                    dr["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                    dr["Col1"] = dt1.Rows[intM]["Discription"] + "";
					dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"] + "");
					dr["ITRType"] = "ITR-5";
					dtPL_TR_OOR.Rows.Add(dr);
				}
			}
		}
		
		
		sprTrading_Sheet1.Cells[6, a].Value = Conversion.Val(dt.Rows[0]["GrossProfession"] + "") ;
		sprTrading_Sheet1.Cells[8, a].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuty"] + "") ;
		sprTrading_Sheet1.Cells[9, a].Value = Conversion.Val(dt.Rows[0]["ServiceTax"] + "") ;
		sprTrading_Sheet1.Cells[10, a].Value = Conversion.Val(dt.Rows[0]["VATSalesTax"] + "") ;
		sprTrading_Sheet1.Cells[11, a].Value = Conversion.Val(dt.Rows[0]["CGST"] + "") ;
		sprTrading_Sheet1.Cells[12, a].Value = Conversion.Val(dt.Rows[0]["SGST"] + "") ;
		sprTrading_Sheet1.Cells[13, a].Value = Conversion.Val(dt.Rows[0]["IGST"] + "") ;
		sprTrading_Sheet1.Cells[14, a].Value = Conversion.Val(dt.Rows[0]["UGST"] + "") ;
		sprTrading_Sheet1.Cells[15, a].Value = Conversion.Val(dt.Rows[0]["AnyOtherTax"] + "") ;
		sprTrading_Sheet1.Cells[18, a].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsCS"] + "") ;
		sprTrading_Sheet1.Cells[20, a].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsOS"] + "") ;
		sprTrading_Sheet1.Cells[21, a].Value = Conversion.Val(dt.Rows[0]["Purchases"] + "") ;
		sprTrading_Sheet1.Cells[23, a].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"] + "") ;
		sprTrading_Sheet1.Cells[24, a].Value = Conversion.Val(dt.Rows[0]["tra_power"] + "") ;
		sprTrading_Sheet1.Cells[25, a].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"] + "");
		dtPL_TR_ODE.Clear();
		if (Conversion.Val(dt.Rows[0]["tra_otherExpe"] + "") != 0)
		{
			Modules.TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Modules.TPITRMod1.intAssesseeNo + "' AND FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "')";
			dt1 = new DataTable();
			dt1 = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
			if (dt1.Rows.Count > 0)
			{
				i = 0;
				this.intM = 0;
				for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
				{
                    DataRow dr = dtPL_TR_ODE.NewRow();
					dr["AssesseeNo"] = Modules.TPITRMod1.intAssesseeNo;
					dr["AY"] = Modules.TPITRMod1.strAY;
                    dr["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                    dr["Col1"] = dt1.Rows[intM]["Discription"] + "";
					dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"] + "");
					dr["ITRType"] = "ITR-5";
					dtPL_TR_ODE.Rows.Add(dr);
				}
			}
		}
		
		sprTrading_Sheet1.Cells[28, a].Value = Conversion.Val(dt.Rows[0]["CustomDuty"] + "") ;
		sprTrading_Sheet1.Cells[29, a].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"] + "") ;
		sprTrading_Sheet1.Cells[30, a].Value = Conversion.Val(dt.Rows[0]["SplAdditionalDuty"] + "") ;
		sprTrading_Sheet1.Cells[31, a].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyDT"] + "") ;
		sprTrading_Sheet1.Cells[32, a].Value = Conversion.Val(dt.Rows[0]["ServiceTaxDT"] + "") ;
		sprTrading_Sheet1.Cells[33, a].Value = Conversion.Val(dt.Rows[0]["VatSalesTaxDT"] + "") ;
		sprTrading_Sheet1.Cells[34, a].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"] + "") ;
		sprTrading_Sheet1.Cells[35, a].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"] + "") ;
		sprTrading_Sheet1.Cells[36, a].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"] + "") ;
		sprTrading_Sheet1.Cells[37, a].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"] + "") ;
		sprTrading_Sheet1.Cells[38, a].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxDT"] + "") ;
		sprTrading_Sheet1.Cells[42, a].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"] + "") ;
		sprTrading_Sheet1.Cells[43, a].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"] + "") ;
		sprPLAccount_Sheet1.Cells[2, a].Text = Conversion.Val(dt.Rows[0]["RentOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[3, a].Text = Conversion.Val(dt.Rows[0]["CommissionOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[4, a].Text = Conversion.Val(dt.Rows[0]["DividendOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[5, a].Text = Conversion.Val(dt.Rows[0]["InterestOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[6, a].Text = Conversion.Val(dt.Rows[0]["ProfitOnFixdAssetOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[7, a].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfInvestmentOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[8, a].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[9, a].Text = Conversion.Val(dt.Rows[0]["ProfitOnCurrFluctationOI"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[10, a].Text = Conversion.Val(dt.Rows[0]["Inv_FMV"] + "") .ToString();
		
		
		sprPLAccount_Sheet1.Cells[11, a].Text = Conversion.Val(dt.Rows[0]["ProfitOnAgriIncome"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[12, a].Text = Conversion.Val(dt.Rows[0]["ProfitOnAnyOtherIncome"] + "") .ToString();
		dtPL_AOI.Clear();
		if (dt.Rows[0]["ProfitOnAnyOtherIncome"] + "" != "")
		{
			Modules.TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Modules.TPITRMod1.intAssesseeNo + "' AND FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "')";
			dt1 = new DataTable();
			dt1 = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
			if (dt1.Rows.Count > 0)
			{
				i = 0;
				this.intM = 0;
				for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
				{
                    DataRow dr = dtPL_AOI.NewRow();
					dr["AssesseeNo"] = Modules.TPITRMod1.intAssesseeNo;
					dr["AY"] = Modules.TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    dr["Col1"] = dt1.Rows[intM]["Discription"] + "";
					dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"] + "");
					dr["ITRType"] = "ITR-5";
					dtPL_AOI.Rows.Add(dr);
				}
			}
		}
		
		sprPLAccount_Sheet1.Cells[15, a].Text = Conversion.Val(dt.Rows[0]["Freight"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[16, a].Text = Conversion.Val(dt.Rows[0]["ConsumptionToStores"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[17, a].Text = Conversion.Val(dt.Rows[0]["PowerAndFuels"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[18, a].Text = Conversion.Val(dt.Rows[0]["Rent"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[19, a].Text = Conversion.Val(dt.Rows[0]["RepairToBuilding"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[20, a].Text = Conversion.Val(dt.Rows[0]["RepairToMachinery"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[22, a].Text = Conversion.Val(dt.Rows[0]["SalariesAndWages"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[23, a].Text = Conversion.Val(dt.Rows[0]["Bonus"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[24, a].Text = Conversion.Val(dt.Rows[0]["ReimbursementOfMedicalExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[25, a].Text = Conversion.Val(dt.Rows[0]["LeaveEncashment"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[26, a].Text = Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[27, a].Text = Conversion.Val(dt.Rows[0]["ContSupernnuationFund"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[28, a].Text = Conversion.Val(dt.Rows[0]["ContProvidentFund"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[29, a].Text = Conversion.Val(dt.Rows[0]["ContGratuityFund"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[30, a].Text = Conversion.Val(dt.Rows[0]["ContOtherFund"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[31, a].Text = Conversion.Val(dt.Rows[0]["AnyOtherBenefitToEmp"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[34, a].Text = dt.Rows[0]["WhetherCompesionatAmtPaid"] + "";
		if (Conversion.Val(dt.Rows[0]["WhetherCompesionatAmtPaid"] + "") > 0)
		{
			sprPLAccount_Sheet1.Cells[33, a].Text = "Yes";
		}
		else
		{
			sprPLAccount_Sheet1.Cells[33, a].Text = "No";
		}
		
		sprPLAccount_Sheet1.Cells[36, a].Text = Conversion.Val(dt.Rows[0]["MedicalInsurance"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[37, a].Text = Conversion.Val(dt.Rows[0]["LifeInsurance"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[38, a].Text = Conversion.Val(dt.Rows[0]["KeymanInsurance"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[39, a].Text = Conversion.Val(dt.Rows[0]["OtherInsurance"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[41, a].Text = Conversion.Val(dt.Rows[0]["WorkMenStaffExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[42, a].Text = Conversion.Val(dt.Rows[0]["Entertainment"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[43, a].Text = Conversion.Val(dt.Rows[0]["Hospitality"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[44, a].Text = Conversion.Val(dt.Rows[0]["Conference"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[45, a].Text = Conversion.Val(dt.Rows[0]["SalesPromotion"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[46, a].Text = Conversion.Val(dt.Rows[0]["Advertisement"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[48, a].Text = Conversion.Val(dt.Rows[0]["CommissionForeignComp"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[49, a].Text = Conversion.Val(dt.Rows[0]["CommissionOther"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[52, a].Text = Conversion.Val(dt.Rows[0]["RoyaltyForeignComp"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[53, a].Text = Conversion.Val(dt.Rows[0]["RoyaltyOther"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[56, a].Text = Conversion.Val(dt.Rows[0]["ConsultForeignComp"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[57, a].Text = Conversion.Val(dt.Rows[0]["ConsultOther"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[59, a].Text = Conversion.Val(dt.Rows[0]["HotelLodging"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[60, a].Text = Conversion.Val(dt.Rows[0]["TravellingExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[61, a].Text = Conversion.Val(dt.Rows[0]["ForeignTravellingExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[62, a].Text = Conversion.Val(dt.Rows[0]["ConveyanceExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[63, a].Text = Conversion.Val(dt.Rows[0]["TelephoneExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[64, a].Text = Conversion.Val(dt.Rows[0]["GuestHouseExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[65, a].Text = Conversion.Val(dt.Rows[0]["ClubExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[66, a].Text = Conversion.Val(dt.Rows[0]["FestivalExpense"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[67, a].Text = Conversion.Val(dt.Rows[0]["Scholarship"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[68, a].Text = Conversion.Val(dt.Rows[0]["Gift"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[69, a].Text = Conversion.Val(dt.Rows[0]["Donation"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[71, a].Text = Conversion.Val(dt.Rows[0]["UnionExciseDutyGT"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[72, a].Text = Conversion.Val(dt.Rows[0]["ServiceTaxGT"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[73, a].Text = Conversion.Val(dt.Rows[0]["VatSalesGT"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[74, a].Text = Conversion.Val(dt.Rows[0]["CessGT"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[75, a].Text = Conversion.Val(dt.Rows[0]["CGSTPaid"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[76, a].Text = Conversion.Val(dt.Rows[0]["SGSTPaid"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[77, a].Text = Conversion.Val(dt.Rows[0]["IGSTPaid"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[78, a].Text = Conversion.Val(dt.Rows[0]["UGSTPaid"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[79, a].Text = Conversion.Val(dt.Rows[0]["AnyOtherCessGT"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[81, a].Text = Conversion.Val(dt.Rows[0]["AuditFee"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[82, a].Text = Conversion.Val(dt.Rows[0]["SalaryRenumeration"] + "") .ToString();
		dtPL_OthEx.Clear();
		if (dt.Rows[0]["OtherExpenses"] + "" != "")
		{
			Modules.TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Modules.TPITRMod1.intAssesseeNo + "' AND FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "')";
			dt1 = new DataTable();
			dt1 = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
			if (dt1.Rows.Count > 0)
			{
				i = 0;
				this.intM = 0;
				for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
				{
                    DataRow dr = dtPL_OthEx.NewRow();
					dr["AssesseeNo"] = Modules.TPITRMod1.intAssesseeNo;
					dr["AY"] = Modules.TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                    dr["Col1"] = dt1.Rows[intM]["Discription"] + "";
					dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"] + "");
					dr["ITRType"] = "ITR-5";
					dtPL_OthEx.Rows.Add(dr);
				}
			}
		}
		
		sprPLAccount_Sheet1.Cells[83, a].Text = Conversion.Val(dt.Rows[0]["OtherExpenses"] + "").ToString();
		dtPL_BadD.Clear();
		if (dt.Rows[0]["BadDebts"] + "" != "")
		{
			Modules.TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + Modules.TPITRMod1.intAssesseeNo + "' AND FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and FY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "')";
			dt1 = new DataTable();
			dt1 = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
			if (dt1.Rows.Count > 0)
			{
				i = 0;
				this.intM = 0;
				for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
				{
                    DataRow dr = dtPL_BadD.NewRow();
					dr["AssesseeNo"] = Modules.TPITRMod1.intAssesseeNo;
					dr["AY"] = Modules.TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                    dr["Col1"] = dt1.Rows[intM]["Discription"] + "";
					dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"] + "");
					dr["ITRType"] = "ITR-5";
					dtPL_BadD.Rows.Add(dr);
				}
			}
		}
		
		sprPLAccount_Sheet1.Cells[84, a].Text = Conversion.Val(dt.Rows[0]["BadDebts"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[85, a].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhMore"] + "") .ToString();
		dtPL_OthBadD.Clear();
		if (Conversion.Val(sprPLAccount_Sheet1.Cells[85, a].Value + "") != 0)
		{
            Modules.TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + Modules.TPITRMod1.intAssesseeNo + " and AY='" + Modules.TPITRMod1.strFY.Replace("'", "''") + "' and Description='PLBaddbts'";
			dt1 = new DataTable();
			dt1 = Modules.Connect.GetTable(Modules.TPITRMod1.strsql);
			if (dt1.Rows.Count > 0)
			{
				this.intM = 0;
				for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
				{
					DataRow dr = dtPL_OthBadD.NewRow();
					dr["AssesseeNo"] = Modules.TPITRMod1.intAssesseeNo;
					dr["AY"] = Modules.TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
                    dr["Col1"] = dt1.Rows[intM]["Col1"] + "";
                    dr["Col2"] = dt1.Rows[intM]["Col3"] + "";
					dr["Col3"] = dt1.Rows[intM]["Col4"] + "";
					dr["Col4"] = dt1.Rows[intM]["Col5"] + "";
					dr["Col5"] = dt1.Rows[intM]["Col6"] + "";
					dr["Col6"] = dt1.Rows[intM]["Col7"] + "";
					dr["Col7"] = Modules.TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"] + "") ;
					dr["Col8"] = dt1.Rows[intM]["Col9"] + "";
					dr["Col9"] = dt1.Rows[intM]["Col10"] + "";
					dr["Col10"] = dt1.Rows[intM]["Col2"] + "";
					dr["ITRType"] = "ITR-5";
					dtPL_OthBadD.Rows.Add(dr);
				}
			}
		}
		
		
		sprPLAccount_Sheet1.Cells[86, a].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhLess"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[88, a].Text = Conversion.Val(dt.Rows[0]["ProvisoForDoubtfulDebt"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[89, a].Text = Conversion.Val(dt.Rows[0]["OtherProvision"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[93, a].Value = Conversion.Val(dt.Rows[0]["InterestForeignComp"] + "");
		sprPLAccount_Sheet1.Cells[94, a].Value = Conversion.Val(dt.Rows[0]["InterstOthers"] + "");
		
		sprPLAccount_Sheet1.Cells[96, a].Value = Conversion.Val(dt.Rows[0]["InterestAmountInindia"] + "");
		sprPLAccount_Sheet1.Cells[97, a].Value = Conversion.Val(dt.Rows[0]["InterestOthersInIndia"] + "");
		
		sprPLAccount_Sheet1.Cells[99, a].Text = Conversion.Val(dt.Rows[0]["Depreciation"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[101, a].Text = Conversion.Val(dt.Rows[0]["CurrentTaxProvision"] + "") .ToString();
		sprPLAccount_Sheet1.Cells[102, a].Text = Conversion.Val(dt.Rows[0]["DeferredTaxProvision"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[104, a].Text = Conversion.Val(dt.Rows[0]["BFLossesFrmPreviousYr"] + "") .ToString();
		
		
		sprPLAccount_Sheet1.Cells[106, a].Text = Conversion.Val(dt.Rows[0]["ReservedAndSurplus"] + "") .ToString();
		
		sprPLAccount_Sheet1.Cells[109, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[109, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[110, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[110, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[111, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[111, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[114, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[114, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44AD_6per"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[115, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[115, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44AD_8per"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[118, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[118, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[119, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[119, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[120, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[120, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[121, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[121, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[122, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[122, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_44ADA"] + "")).ToString();
		
		sprPLAccount_Sheet1.Cells[126, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[126, a].Value + "") + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[127, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[127, a].Value + "") + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[128, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[128, a].Value + "") + Conversion.Val(dt.Rows[0]["GrossProfit"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[129, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[129, a].Value + "") + Conversion.Val(dt.Rows[0]["GrossExpenses"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[133, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[133, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[134, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[134, a].Value + "") + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[135, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[135, a].Value + "") + Conversion.Val(dt.Rows[0]["GrossProfitProfession"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[136, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[136, a].Value + "") + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"] + "")).ToString();
		
		sprPLAccount_Sheet1.Cells[141, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[141, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_spe_gr"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[142, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[142, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_spe_profit"] + "")).ToString();
		sprPLAccount_Sheet1.Cells[143, a].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[143, a].Value + "") + Conversion.Val(dt.Rows[0]["PL_spe_exp"] + "")).ToString();
		
        //Finish Manufacturing
        sprManu_Ac_Ind_Change(null, null);
		//finish trading
		sprTrading_Change(null, null);
		//Finish PL
		sprPLAccount_Change(null, null);
	}
}
	}
}
