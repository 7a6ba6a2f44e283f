using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.CalcEngine;
using System.ComponentModel;
using static BriteRex.API21.ITR6U_25MainJson;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		void ImportPartA_IndPL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			short i = 5;
			if ((Information.IsNothing(ITR6.ManufacturingAccountIndAS) == false))
			{
				sprManu_Ac_Ind_Sheet1.Cells[1, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat);
				sprManu_Ac_Ind_Sheet1.Cells[2, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs);
				sprManu_Ac_Ind_Sheet1.Cells[3, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal);
				sprManu_Ac_Ind_Sheet1.Cells[4, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases);
				sprManu_Ac_Ind_Sheet1.Cells[5, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages);
				sprManu_Ac_Ind_Sheet1.Cells[10, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses);
				sprManu_Ac_Ind_Sheet1.Cells[7, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward);
				sprManu_Ac_Ind_Sheet1.Cells[8, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel);
				sprManu_Ac_Ind_Sheet1.Cells[9, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses);
				sprManu_Ac_Ind_Sheet1.Cells[12, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages);
				sprManu_Ac_Ind_Sheet1.Cells[13, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates);
				sprManu_Ac_Ind_Sheet1.Cells[14, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance);
				sprManu_Ac_Ind_Sheet1.Cells[15, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower);
				sprManu_Ac_Ind_Sheet1.Cells[16, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses);
				sprManu_Ac_Ind_Sheet1.Cells[17, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery);
				sprManu_Ac_Ind_Sheet1.Cells[18, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads);
				sprManu_Ac_Ind_Sheet1.Cells[19, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc);
				sprManu_Ac_Ind_Sheet1.Cells[21, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial);
				sprManu_Ac_Ind_Sheet1.Cells[22, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs);
				sprManu_Ac_Ind_Sheet1.Cells[23, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal);
				sprManu_Ac_Ind_Sheet1.Cells[24, i].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd);
			}
			if ((Information.IsNothing(ITR6.TradingAccountIndAS) == false))
			{
				spr_Trading_Ind_Sheet1.Cells[2, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfGoods);
				spr_Trading_Ind_Sheet1.Cells[3, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfServices);
				if ((Information.IsNothing(ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls) == false))
				{
					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson tempLoopVar_Item in ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls)
					{
						var Item = tempLoopVar_Item;
						System.Data.DataRow DRow = dtPLIAS_TR_OOR.NewRow();
						DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						DRow["AY"] = TPITRMod1.strAY;
						DRow["Description"] = spr_Trading_Ind_Sheet1.Cells[4, 3].Tag;
						DRow["Col1"] = Item.OperatingRevenueName;
						DRow["Col2"] = Item.OperatingRevenueAmt;
						DRow["ITRType"] = "ITR-6";
						dtPLIAS_TR_OOR.Rows.Add(DRow);
					}
				}
				spr_Trading_Ind_Sheet1.Cells[4, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OperatingRevenueTotal);
				spr_Trading_Ind_Sheet1.Cells[5, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal);
				spr_Trading_Ind_Sheet1.Cells[6, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossRcptFromProfession);
				spr_Trading_Ind_Sheet1.Cells[8, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty);
				spr_Trading_Ind_Sheet1.Cells[9, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax);
				spr_Trading_Ind_Sheet1.Cells[10, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax);
				spr_Trading_Ind_Sheet1.Cells[11, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[12, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[13, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[14, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[15, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess);
				spr_Trading_Ind_Sheet1.Cells[16, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT);
				spr_Trading_Ind_Sheet1.Cells[17, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotRevenueFrmOperations);
				spr_Trading_Ind_Sheet1.Cells[18, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks);
				spr_Trading_Ind_Sheet1.Cells[19, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TardingAccTotCred);
				spr_Trading_Ind_Sheet1.Cells[20, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks);
				spr_Trading_Ind_Sheet1.Cells[21, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.Purchases);
				spr_Trading_Ind_Sheet1.Cells[26, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DirectExpenses);
				spr_Trading_Ind_Sheet1.Cells[23, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.CarriageInward);
				spr_Trading_Ind_Sheet1.Cells[24, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.PowerAndFuel);
				spr_Trading_Ind_Sheet1.Cells[25, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotOthDirectExpenses);
				if ((Information.IsNothing(ITR6.TradingAccountIndAS.OtherDirectExpenses) == false))
				{
					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson tempLoopVar_Item in ITR6.TradingAccountIndAS.OtherDirectExpenses)
					{
						var Item = tempLoopVar_Item;
						System.Data.DataRow DRow = dtPLIAS_TR_ODE.NewRow();
						DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						DRow["AY"] = TPITRMod1.strAY;
						DRow["Description"] = spr_Trading_Ind_Sheet1.Cells[25, 3].Tag;
						DRow["Col1"] = Item.NatureOfDirectExpense;
						DRow["Col2"] = Item.Amount;
						DRow["ITRType"] = "ITR-6";
						dtPLIAS_TR_ODE.Rows.Add(DRow);
					}
				}
				spr_Trading_Ind_Sheet1.Cells[28, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
				spr_Trading_Ind_Sheet1.Cells[29, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
				spr_Trading_Ind_Sheet1.Cells[30, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
				spr_Trading_Ind_Sheet1.Cells[31, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
				spr_Trading_Ind_Sheet1.Cells[32, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
				spr_Trading_Ind_Sheet1.Cells[33, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
				spr_Trading_Ind_Sheet1.Cells[34, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[35, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[36, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[37, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
				spr_Trading_Ind_Sheet1.Cells[38, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
				spr_Trading_Ind_Sheet1.Cells[39, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
				spr_Trading_Ind_Sheet1.Cells[40, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA);
				spr_Trading_Ind_Sheet1.Cells[41, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossProfitFrmBusProf);
				spr_Trading_Ind_Sheet1.Cells[42, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingTurnOver);
				spr_Trading_Ind_Sheet1.Cells[43, i].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingIncome);
			}
			sprIndPL_Sheet1.Cells[0, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
			sprIndPL_Sheet1.Cells[2, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc);
			sprIndPL_Sheet1.Cells[3, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions);
			sprIndPL_Sheet1.Cells[4, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends);
			sprIndPL_Sheet1.Cells[5, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc);
			sprIndPL_Sheet1.Cells[6, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
			sprIndPL_Sheet1.Cells[7, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
			sprIndPL_Sheet1.Cells[8, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv);
			sprIndPL_Sheet1.Cells[9, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct);
			sprIndPL_Sheet1.Cells[10, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
			sprIndPL_Sheet1.Cells[11, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome);
			if ((Information.IsNothing(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls) == false))
			{
				foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson tempLoopVar_Item in ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls)
				{
					var Item = tempLoopVar_Item;
					System.Data.DataRow DRow = dtPLIAS_AOI.NewRow();
					DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					DRow["AY"] = TPITRMod1.strAY;
					DRow["Description"] = sprIndPL_Sheet1.Cells[12, 2].Tag;
					DRow["Col1"] = Item.OthersDesc;
					DRow["Col2"] = Item.OthersAmount;
					DRow["ITRType"] = "ITR-6";
					dtPLIAS_AOI.Rows.Add(DRow);
				}
			}
			sprIndPL_Sheet1.Cells[12, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome);
			sprIndPL_Sheet1.Cells[13, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome);
			sprIndPL_Sheet1.Cells[14, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL);
			sprIndPL_Sheet1.Cells[15, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight);
			sprIndPL_Sheet1.Cells[16, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores);
			sprIndPL_Sheet1.Cells[17, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel);
			sprIndPL_Sheet1.Cells[18, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr);
			sprIndPL_Sheet1.Cells[19, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg);
			sprIndPL_Sheet1.Cells[20, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach);
			sprIndPL_Sheet1.Cells[22, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages);
			sprIndPL_Sheet1.Cells[23, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus);
			sprIndPL_Sheet1.Cells[24, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb);
			sprIndPL_Sheet1.Cells[25, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash);
			sprIndPL_Sheet1.Cells[26, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft);
			sprIndPL_Sheet1.Cells[27, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund);
			sprIndPL_Sheet1.Cells[28, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF);
			sprIndPL_Sheet1.Cells[29, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund);
			sprIndPL_Sheet1.Cells[30, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund);
			sprIndPL_Sheet1.Cells[31, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr);
			sprIndPL_Sheet1.Cells[32, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp);
			if (Operators.CompareString(cboIAS.Text, "Yes", false) == 0)
			{
				if (Operators.CompareString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
				{
					sprIndPL_Sheet1.Cells[33, i].Text = "Yes";
				}
				else if (Operators.CompareString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", false) == 0)
				{
					sprIndPL_Sheet1.Cells[33, i].Text = "No";
				}
			}
			sprIndPL_Sheet1.Cells[34, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes);
			sprIndPL_Sheet1.Cells[36, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur);
			sprIndPL_Sheet1.Cells[37, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur);
			sprIndPL_Sheet1.Cells[38, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur);
			sprIndPL_Sheet1.Cells[39, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur);
			sprIndPL_Sheet1.Cells[40, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances);
			sprIndPL_Sheet1.Cells[41, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp);
			sprIndPL_Sheet1.Cells[42, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment);
			sprIndPL_Sheet1.Cells[43, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality);
			sprIndPL_Sheet1.Cells[44, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference);
			sprIndPL_Sheet1.Cells[45, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp);
			sprIndPL_Sheet1.Cells[46, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement);
			sprIndPL_Sheet1.Cells[48, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany);
			sprIndPL_Sheet1.Cells[49, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others);
			sprIndPL_Sheet1.Cells[50, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total);
			sprIndPL_Sheet1.Cells[52, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany);
			sprIndPL_Sheet1.Cells[53, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others);
			sprIndPL_Sheet1.Cells[54, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total);
			sprIndPL_Sheet1.Cells[56, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany);
			sprIndPL_Sheet1.Cells[57, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others);
			sprIndPL_Sheet1.Cells[58, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total);
			sprIndPL_Sheet1.Cells[59, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge);
			sprIndPL_Sheet1.Cells[60, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp);
			sprIndPL_Sheet1.Cells[61, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp);
			sprIndPL_Sheet1.Cells[62, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp);
			sprIndPL_Sheet1.Cells[63, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp);
			sprIndPL_Sheet1.Cells[64, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp);
			sprIndPL_Sheet1.Cells[65, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp);
			sprIndPL_Sheet1.Cells[66, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp);
			sprIndPL_Sheet1.Cells[67, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship);
			sprIndPL_Sheet1.Cells[68, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift);
			sprIndPL_Sheet1.Cells[69, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation);
			sprIndPL_Sheet1.Cells[71, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
			sprIndPL_Sheet1.Cells[72, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
			sprIndPL_Sheet1.Cells[73, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
			sprIndPL_Sheet1.Cells[74, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess);
			sprIndPL_Sheet1.Cells[75, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
			sprIndPL_Sheet1.Cells[76, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
			sprIndPL_Sheet1.Cells[77, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
			sprIndPL_Sheet1.Cells[78, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
			sprIndPL_Sheet1.Cells[79, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
			sprIndPL_Sheet1.Cells[80, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
			sprIndPL_Sheet1.Cells[81, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee);
			if ((Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls) == false))
			{
				foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson tempLoopVar_Item in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
				{
					var Item = tempLoopVar_Item;
					System.Data.DataRow DRow = dtPLIAS_OthEx.NewRow();
					DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					DRow["AY"] = TPITRMod1.strAY;
					DRow["Description"] = sprIndPL_Sheet1.Cells[82, 1].Tag;
					DRow["Col1"] = Item.ExpenseNature;
					DRow["Col2"] = Item.Amount;
					DRow["ITRType"] = "ITR-6";
					dtPLIAS_OthEx.Rows.Add(DRow);
				}
			}
			sprIndPL_Sheet1.Cells[82, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses);
			sprIndPL_Sheet1.Cells[83, i].Value = 0;
			if ((Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls) == false))
			{
				if ((Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls) == false))
				{
					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson tempLoopVar_Item in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
					{
						var Item = tempLoopVar_Item;
						System.Data.DataRow DRow = dtPLIAS_BadD.NewRow();
						DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						DRow["AY"] = TPITRMod1.strAY;
						DRow["Description"] = sprIndPL_Sheet1.Cells[83, 2].Tag;
						DRow["Col1"] = Item.PAN;
						DRow["Col2"] = Item.Amount;
						sprIndPL_Sheet1.Cells[83, i].Value = Conversion.Val(sprIndPL_Sheet1.Cells[83, i].Value) + Conversion.Val((object)Item.Amount);
						DRow["ITRType"] = "ITR-6";
						dtPLIAS_BadD.Rows.Add(DRow);
					}
				}
				if ((Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl) == false))
				{
					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson tempLoopVar_Item in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
					{
						var Item = tempLoopVar_Item;
						System.Data.DataRow DRow = dtPLIAS_OthBadD.NewRow();
						DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						DRow["AY"] = TPITRMod1.strAY;
						DRow["Description"] = sprIndPL_Sheet1.Cells[84, 2].Tag;
						DRow["Col1"] = Item.Name;
						DRow["Col2"] = Item.FlatDoorBlockNumber;
						DRow["Col3"] = Item.PremisesBuildingName;
						DRow["Col4"] = Item.RoadStreetPostOffice;
						DRow["Col5"] = Item.AreaLocality;
						DRow["Col6"] = Item.TownCityDistrict;
						DRow["Col7"] = TPITRMod1.DecodeState(Item.StateCode);
						DRow["Col8"] = TPITRMod1.GetCountryName(Item.CountryCode);
						DRow["Col9"] = Item.PinCode;
						if (Conversion.Val((object)Item.PinCode) == 0)
						{
							DRow["Col9"] = Item.ZipCode;
						}
						DRow["Col10"] = Item.Amount;
						sprIndPL_Sheet1.Cells[84, i].Text = Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[84, i].Value) + Conversion.Val((object)Item.Amount));
						DRow["ITRType"] = "ITR-6";
						dtPLIAS_OthBadD.Rows.Add(DRow);
					}
				}
				sprIndPL_Sheet1.Cells[85, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
				sprIndPL_Sheet1.Cells[86, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
			}
			sprIndPL_Sheet1.Cells[87, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
			sprIndPL_Sheet1.Cells[88, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
			sprIndPL_Sheet1.Cells[89, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA);
			sprIndPL_Sheet1.Cells[91, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
			sprIndPL_Sheet1.Cells[92, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
			sprIndPL_Sheet1.Cells[93, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
			sprIndPL_Sheet1.Cells[94, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort);
			sprIndPL_Sheet1.Cells[95, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT);
			sprIndPL_Sheet1.Cells[96, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax);
			sprIndPL_Sheet1.Cells[97, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax);
			sprIndPL_Sheet1.Cells[98, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax);
			sprIndPL_Sheet1.Cells[99, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr);
			sprIndPL_Sheet1.Cells[100, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr);
			sprIndPL_Sheet1.Cells[102, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
			sprIndPL_Sheet1.Cells[103, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
			sprIndPL_Sheet1.Cells[104, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
			sprIndPL_Sheet1.Cells[105, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
			sprIndPL_Sheet1.Cells[106, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
			sprIndPL_Sheet1.Cells[107, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
			sprIndPL_Sheet1.Cells[108, i].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf);
			if ((Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc) == false))
			{
				sprIndPL_Sheet1.Cells[110, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus;
				sprIndPL_Sheet1.Cells[111, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans;
				sprIndPL_Sheet1.Cells[112, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI;
				sprIndPL_Sheet1.Cells[113, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl;
				sprIndPL_Sheet1.Cells[114, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc;
				if ((Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls) == false))
				{
					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson tempLoopVar_Item in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls)
					{
						var Item = tempLoopVar_Item;
						System.Data.DataRow DRow = dtPLIAS_ItemsNotRecls.NewRow();
						DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						DRow["AY"] = TPITRMod1.strAY;
						DRow["Description"] = sprIndPL_Sheet1.Cells[115, 2].Tag;
						DRow["Col1"] = Item.OthersDesc;
						DRow["Col2"] = Item.OthersAmount;
						DRow["ITRType"] = "ITR-6";
						dtPLIAS_ItemsNotRecls.Rows.Add(DRow);
					}
				}
				sprIndPL_Sheet1.Cells[115, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal;
				sprIndPL_Sheet1.Cells[116, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL;
				sprIndPL_Sheet1.Cells[117, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL;
				sprIndPL_Sheet1.Cells[119, i].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff;
				sprIndPL_Sheet1.Cells[120, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI);
				sprIndPL_Sheet1.Cells[121, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss);
				sprIndPL_Sheet1.Cells[122, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI);
				if ((Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls) == false))
				{
					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson Item in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls)
					{
						System.Data.DataRow DRow = dtPLIAS_ItemsRecls.NewRow();
						DRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						DRow["AY"] = TPITRMod1.strAY;
						DRow["Description"] = sprIndPL_Sheet1.Cells[123, 2].Tag;
						DRow["Col1"] = Item.NatureOfIncome;
						DRow["Col2"] = Item.Amount;
						DRow["ITRType"] = "ITR-6";
						dtPLIAS_ItemsRecls.Rows.Add(DRow);
					}
				}
				sprIndPL_Sheet1.Cells[123, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal);
				sprIndPL_Sheet1.Cells[124, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL);
				sprIndPL_Sheet1.Cells[125, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL);
				sprIndPL_Sheet1.Cells[126, i].Value = Conversion.Val((object)ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome);
			}
		}
	}
}
