using System;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{

		private void ImportPartA_PL(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
		{
			var ColNo = Convert.ToInt16(6);

			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.ManufacturingAccount))
			{
				sprManuAc_Sheet1.Cells[1, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckRawMat).ToString();
				sprManuAc_Sheet1.Cells[2, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs).ToString();
				sprManuAc_Sheet1.Cells[3, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngInvntryTotal).ToString();
				sprManuAc_Sheet1.Cells[4, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.Purchases).ToString();
				sprManuAc_Sheet1.Cells[5, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectWages).ToString();
				sprManuAc_Sheet1.Cells[10, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectExpenses).ToString();
				sprManuAc_Sheet1.Cells[7, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.CarriageInward).ToString();
				sprManuAc_Sheet1.Cells[8, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.PowerAndFuel).ToString();
				sprManuAc_Sheet1.Cells[9, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OthDirectExpenses).ToString();
				sprManuAc_Sheet1.Cells[12, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.IndirectWages).ToString();
				sprManuAc_Sheet1.Cells[13, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryRentAndRates).ToString();
				sprManuAc_Sheet1.Cells[14, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryInsurance).ToString();
				sprManuAc_Sheet1.Cells[15, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower).ToString();
				sprManuAc_Sheet1.Cells[16, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses).ToString();
				sprManuAc_Sheet1.Cells[17, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery).ToString();
				sprManuAc_Sheet1.Cells[18, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads).ToString();
				sprManuAc_Sheet1.Cells[19, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc).ToString();
				sprManuAc_Sheet1.Cells[21, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial).ToString();
				sprManuAc_Sheet1.Cells[22, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs).ToString();
				sprManuAc_Sheet1.Cells[23, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckTotal).ToString();
				sprManuAc_Sheet1.Cells[24, ColNo].Text = Conversion.Val(ITR5.ManufacturingAccount.CostOfGoodsPrdcd).ToString();
			}

			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.TradingAccount))
			{
				sprTrading_Sheet1.Cells[2, ColNo].Text = Conversion.Val(ITR5.TradingAccount.SaleOfGoods).ToString();
				sprTrading_Sheet1.Cells[3, ColNo].Text = Conversion.Val(ITR5.TradingAccount.SaleOfServices).ToString();
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.TradingAccount.OtherOperatingRevenueDtls))
				{
					foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.TradingAccountJson.OtherOperatingRevenueDtlsJson loopRow in ITR5.TradingAccount.OtherOperatingRevenueDtls)
					{
						var ITR5Row = dtPL_TR_OOR.NewRow();
						ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						ITR5Row["AY"] = TPITRMod1.strAY;
						ITR5Row["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
						ITR5Row["Col1"] = loopRow.OperatingRevenueName;
						ITR5Row["Col2"] = loopRow.OperatingRevenueAmt;
						ITR5Row["ITRType"] = "ITR-5";
						dtPL_TR_OOR.Rows.Add(ITR5Row);
					}
				}
				sprTrading_Sheet1.Cells[4, ColNo].Text = Conversion.Val(ITR5.TradingAccount.OperatingRevenueTotal).ToString();
				sprTrading_Sheet1.Cells[5, ColNo].Text = Conversion.Val(ITR5.TradingAccount.SalesGrossReceiptsTotal).ToString();
				sprTrading_Sheet1.Cells[6, ColNo].Text = Conversion.Val(ITR5.TradingAccount.GrossRcptFromProfession).ToString();
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.TradingAccount.ExciseCustomsVAT))
				{
					sprTrading_Sheet1.Cells[8, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionExciseDuty).ToString();
					sprTrading_Sheet1.Cells[9, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.ServiceTax).ToString();
					sprTrading_Sheet1.Cells[10, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.VATorSaleTax).ToString();
					sprTrading_Sheet1.Cells[11, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[12, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[13, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[14, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[15, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess).ToString();
					sprTrading_Sheet1.Cells[16, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
				}
				sprTrading_Sheet1.Cells[17, ColNo].Text = Conversion.Val(ITR5.TradingAccount.TotRevenueFrmOperations).ToString();
				sprTrading_Sheet1.Cells[18, ColNo].Text = Conversion.Val(ITR5.TradingAccount.ClsngStckOfFinishedStcks).ToString();
				sprTrading_Sheet1.Cells[19, ColNo].Text = Conversion.Val(ITR5.TradingAccount.TardingAccTotCred).ToString();
				sprTrading_Sheet1.Cells[20, ColNo].Text = Conversion.Val(ITR5.TradingAccount.OpngStckOfFinishedStcks).ToString();
				sprTrading_Sheet1.Cells[21, ColNo].Text = Conversion.Val(ITR5.TradingAccount.Purchases).ToString();
				sprTrading_Sheet1.Cells[26, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DirectExpenses).ToString();
				sprTrading_Sheet1.Cells[23, ColNo].Text = Conversion.Val(ITR5.TradingAccount.CarriageInward).ToString();
				sprTrading_Sheet1.Cells[24, ColNo].Text = Conversion.Val(ITR5.TradingAccount.PowerAndFuel).ToString();
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.TradingAccount.OtherDirectExpenses))
				{
					foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.TradingAccountJson.OtherDirectExpensesJson loopRow in ITR5.TradingAccount.OtherDirectExpenses)
					{
						var ITR5Row = dtPL_TR_ODE.NewRow();
						ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						ITR5Row["AY"] = TPITRMod1.strAY;
						ITR5Row["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
						ITR5Row["Col1"] = loopRow.NatureOfDirectExpense;
						ITR5Row["Col2"] = loopRow.Amount;
						ITR5Row["ITRType"] = "ITR-5";
						dtPL_TR_ODE.Rows.Add(ITR5Row);
					}
				}
				sprTrading_Sheet1.Cells[25, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DirectExpensesTotal).ToString();
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.TradingAccount.DutyTaxPay) && !global::Microsoft.VisualBasic.Information.IsNothing(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT))
				{
					sprTrading_Sheet1.Cells[28, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty).ToString();
					sprTrading_Sheet1.Cells[29, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty).ToString();
					sprTrading_Sheet1.Cells[30, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty).ToString();
					sprTrading_Sheet1.Cells[31, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty).ToString();
					sprTrading_Sheet1.Cells[32, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax).ToString();
					sprTrading_Sheet1.Cells[33, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax).ToString();
					sprTrading_Sheet1.Cells[34, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[35, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[36, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[37, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
					sprTrading_Sheet1.Cells[38, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess).ToString();
					sprTrading_Sheet1.Cells[39, ColNo].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
				}
				sprTrading_Sheet1.Cells[40, ColNo].Text = Conversion.Val(ITR5.TradingAccount.GoodsCostPrdcdFrmMA).ToString();
				sprTrading_Sheet1.Cells[41, ColNo].Text = Conversion.Val(ITR5.TradingAccount.GrossProfitFrmBusProf).ToString();
				sprTrading_Sheet1.Cells[42, ColNo].Text = Conversion.Val(ITR5.TradingAccount.IntradayTradingTurnOver).ToString();
				sprTrading_Sheet1.Cells[43, ColNo].Text = Conversion.Val(ITR5.TradingAccount.IntradayTradingIncome).ToString();
			}

			sprPLAccount_Sheet1.Cells[0, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc).ToString();
			sprPLAccount_Sheet1.Cells[2, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.RentInc).ToString();
			sprPLAccount_Sheet1.Cells[3, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Comissions).ToString();
			sprPLAccount_Sheet1.Cells[4, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Dividends).ToString();
			sprPLAccount_Sheet1.Cells[5, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.InterestInc).ToString();
			sprPLAccount_Sheet1.Cells[6, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset).ToString();
			sprPLAccount_Sheet1.Cells[7, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT).ToString();
			sprPLAccount_Sheet1.Cells[8, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv).ToString();
			sprPLAccount_Sheet1.Cells[9, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct).ToString();
			sprPLAccount_Sheet1.Cells[10, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst).ToString();
			sprPLAccount_Sheet1.Cells[11, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome).ToString();
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls))
			{
				foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.CreditsToPLJson.OthIncomeJson.OtherIncDtlsJson loopRow in ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
				{
					var ITR5Row = dtPL_AOI.NewRow();
					ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					ITR5Row["AY"] = TPITRMod1.strAY;
					ITR5Row["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
					ITR5Row["Col1"] = loopRow.NatureOfIncome;
					ITR5Row["Col2"] = loopRow.Amount;
					ITR5Row["ITRType"] = "ITR-5";
					dtPL_AOI.Rows.Add(ITR5Row);
				}
			}
			sprPLAccount_Sheet1.Cells[12, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome).ToString();
			sprPLAccount_Sheet1.Cells[13, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome).ToString();
			sprPLAccount_Sheet1.Cells[14, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.TotCreditsToPL).ToString();
			sprPLAccount_Sheet1.Cells[15, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight).ToString();
			sprPLAccount_Sheet1.Cells[16, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores).ToString();
			sprPLAccount_Sheet1.Cells[17, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel).ToString();
			sprPLAccount_Sheet1.Cells[18, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr).ToString();
			sprPLAccount_Sheet1.Cells[19, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg).ToString();
			sprPLAccount_Sheet1.Cells[20, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach).ToString();
			sprPLAccount_Sheet1.Cells[22, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages).ToString();
			sprPLAccount_Sheet1.Cells[23, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus).ToString();
			sprPLAccount_Sheet1.Cells[24, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb).ToString();
			sprPLAccount_Sheet1.Cells[25, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash).ToString();
			sprPLAccount_Sheet1.Cells[26, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft).ToString();
			sprPLAccount_Sheet1.Cells[27, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund).ToString();
			sprPLAccount_Sheet1.Cells[28, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF).ToString();
			sprPLAccount_Sheet1.Cells[29, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund).ToString();
			sprPLAccount_Sheet1.Cells[30, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund).ToString();
			sprPLAccount_Sheet1.Cells[31, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr).ToString();
			sprPLAccount_Sheet1.Cells[32, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp).ToString();
			if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "Y")
				sprPLAccount_Sheet1.Cells[33, ColNo].Text = "Yes";
			else
				sprPLAccount_Sheet1.Cells[33, ColNo].Text = "No";
			sprPLAccount_Sheet1.Cells[34, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes).ToString();
			sprPLAccount_Sheet1.Cells[36, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur).ToString();
			sprPLAccount_Sheet1.Cells[37, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur).ToString();
			sprPLAccount_Sheet1.Cells[38, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur).ToString();
			sprPLAccount_Sheet1.Cells[39, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur).ToString();
			sprPLAccount_Sheet1.Cells[40, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances).ToString();
			sprPLAccount_Sheet1.Cells[41, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp).ToString();
			sprPLAccount_Sheet1.Cells[42, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment).ToString();
			sprPLAccount_Sheet1.Cells[43, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality).ToString();
			sprPLAccount_Sheet1.Cells[44, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference).ToString();
			sprPLAccount_Sheet1.Cells[45, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp).ToString();
			sprPLAccount_Sheet1.Cells[46, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement).ToString();
			sprPLAccount_Sheet1.Cells[48, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany).ToString();
			sprPLAccount_Sheet1.Cells[49, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others).ToString();
			sprPLAccount_Sheet1.Cells[50, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total).ToString();
			sprPLAccount_Sheet1.Cells[52, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany).ToString();
			sprPLAccount_Sheet1.Cells[53, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others).ToString();
			sprPLAccount_Sheet1.Cells[54, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total).ToString();
			sprPLAccount_Sheet1.Cells[56, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany).ToString();
			sprPLAccount_Sheet1.Cells[57, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others).ToString();
			sprPLAccount_Sheet1.Cells[58, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total).ToString();
			sprPLAccount_Sheet1.Cells[59, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge).ToString();
			sprPLAccount_Sheet1.Cells[60, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp).ToString();
			sprPLAccount_Sheet1.Cells[61, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp).ToString();
			sprPLAccount_Sheet1.Cells[62, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp).ToString();
			sprPLAccount_Sheet1.Cells[63, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp).ToString();
			sprPLAccount_Sheet1.Cells[64, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp).ToString();
			sprPLAccount_Sheet1.Cells[65, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp).ToString();
			sprPLAccount_Sheet1.Cells[66, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp).ToString();
			sprPLAccount_Sheet1.Cells[67, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship).ToString();
			sprPLAccount_Sheet1.Cells[68, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift).ToString();
			sprPLAccount_Sheet1.Cells[69, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation).ToString();
			sprPLAccount_Sheet1.Cells[71, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty).ToString();
			sprPLAccount_Sheet1.Cells[72, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax).ToString();
			sprPLAccount_Sheet1.Cells[73, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax).ToString();
			sprPLAccount_Sheet1.Cells[74, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess).ToString();
			sprPLAccount_Sheet1.Cells[75, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
			sprPLAccount_Sheet1.Cells[76, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax).ToString();
			sprPLAccount_Sheet1.Cells[77, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
			sprPLAccount_Sheet1.Cells[78, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
			sprPLAccount_Sheet1.Cells[79, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess).ToString();
			sprPLAccount_Sheet1.Cells[80, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
			sprPLAccount_Sheet1.Cells[81, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee).ToString();
			sprPLAccount_Sheet1.Cells[82, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalRemuneration).ToString();
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
			{
				foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.OtherExpensesDtlsJson loopRow in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
				{
					var ITR5Row = dtPL_OthEx.NewRow();
					ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					ITR5Row["AY"] = TPITRMod1.strAY;
					ITR5Row["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
					ITR5Row["Col1"] = loopRow.ExpenseNature;
					ITR5Row["Col2"] = loopRow.Amount;
					ITR5Row["ITRType"] = "ITR-5";
					dtPL_OthEx.Rows.Add(ITR5Row);
				}
			}
			sprPLAccount_Sheet1.Cells[83, ColNo].Text = ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses.ToString();
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls))
			{
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
				{
					foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.BadDebtDtlsJson.BadDebtAmtDtlsJSon loopRow in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
					{
						var ITR5Row = dtPL_BadD.NewRow();
						ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						ITR5Row["AY"] = TPITRMod1.strAY;
						ITR5Row["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
						ITR5Row["Col1"] = loopRow.PAN;
						ITR5Row["Col2"] = loopRow.Amount;
						ITR5Row["Col3"] = loopRow.Aadhaar;
						ITR5Row["ITRType"] = "ITR-5";
						dtPL_BadD.Rows.Add(ITR5Row);
					}
				}
				sprPLAccount_Sheet1.Cells[84, ColNo].Text = ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal.ToString();
				if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
				{
					foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.BadDebtDtlsJson.OthersPANNotAvlblDtlJSon loopRow in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
					{
						var ITR5Row = dtPL_OthBadD.NewRow();
						ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						ITR5Row["AY"] = TPITRMod1.strAY;
						ITR5Row["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
						ITR5Row["Col1"] = loopRow.Name;
						ITR5Row["Col2"] = loopRow.FlatDoorBlockNumber;
						ITR5Row["Col3"] = loopRow.PremisesBuildingName;
						ITR5Row["Col4"] = loopRow.RoadStreetPostOffice;
						ITR5Row["Col5"] = loopRow.AreaLocality;
						ITR5Row["Col6"] = loopRow.TownCityDistrict;
						ITR5Row["Col7"] = TPITRMod1.DecodeState(loopRow.StateCode);
						ITR5Row["Col8"] = TPITRMod1.GetCountryName(loopRow.CountryCode);
						ITR5Row["Col9"] = loopRow.PinCode;
						if (Conversion.Val(loopRow.PinCode) == 0)
							ITR5Row["Col9"] = loopRow.ZipCode;
						ITR5Row["Col10"] = loopRow.Amount;
						sprPLAccount_Sheet1.Cells[85, ColNo].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[85, ColNo].Value) + Conversion.Val(loopRow.Amount)).ToString();
						ITR5Row["ITRType"] = "ITR-5";
						dtPL_OthBadD.Rows.Add(ITR5Row);
					}
				}
				sprPLAccount_Sheet1.Cells[86, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh).ToString();
				sprPLAccount_Sheet1.Cells[87, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt).ToString();
			}
			sprPLAccount_Sheet1.Cells[88, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt).ToString();
			sprPLAccount_Sheet1.Cells[89, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr).ToString();
			sprPLAccount_Sheet1.Cells[90, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA).ToString();
			sprPLAccount_Sheet1.Cells[93, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany).ToString();
			sprPLAccount_Sheet1.Cells[94, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others).ToString();
			sprPLAccount_Sheet1.Cells[96, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResPartners).ToString();
			sprPLAccount_Sheet1.Cells[97, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResOthers).ToString();
			sprPLAccount_Sheet1.Cells[98, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr).ToString();
			sprPLAccount_Sheet1.Cells[99, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort).ToString();
			sprPLAccount_Sheet1.Cells[100, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT).ToString();
			sprPLAccount_Sheet1.Cells[101, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax).ToString();
			sprPLAccount_Sheet1.Cells[102, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax).ToString();
			sprPLAccount_Sheet1.Cells[103, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax).ToString();
			sprPLAccount_Sheet1.Cells[104, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr).ToString();
			sprPLAccount_Sheet1.Cells[105, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr).ToString();
			sprPLAccount_Sheet1.Cells[106, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves).ToString();
			sprPLAccount_Sheet1.Cells[107, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf).ToString();
			
			short RowNo = 0;
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.NatOfBus44AD))
			{
				RowNo = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);
				if (RowNo < 0)
				{
					RowNo = 0;
				}
				if (RowNo >= sprBusinessActivity_Sheet1.RowCount - 1)
				{
					sprBusinessActivity_Sheet1.RowCount++;
				}
				foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.NatOfBus44ADJSon loopRow in ITR5.PARTA_PL.NatOfBus44AD)
				{
					sprBusinessActivity_Sheet1.Cells[RowNo, 0].Text = loopRow.CodeAD;
					sprBusinessActivity_Sheet1.Cells[RowNo, 1].Text = loopRow.NameOfBusiness;
					sprBusinessActivity_Sheet1.Cells[RowNo, 2].Text = loopRow.Description;
					sprBusinessActivity_Sheet1.Cells[RowNo, 3].Text = "44AD";
				}
			}
			sprPLAccount_Sheet1.Cells[112, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt;
			sprPLAccount_Sheet1.Cells[109, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank;
			sprPLAccount_Sheet1.Cells[110, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash;
			sprPLAccount_Sheet1.Cells[111, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode;
			sprPLAccount_Sheet1.Cells[116, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD;
			sprPLAccount_Sheet1.Cells[114, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per;
			sprPLAccount_Sheet1.Cells[115, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per;
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.NatOfBus44ADA))
			{
				RowNo = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);
				if (RowNo < 0)
				{
					RowNo = 0;
				}
				if (RowNo >= sprBusinessActivity_Sheet1.RowCount - 1)
				{
					sprBusinessActivity_Sheet1.RowCount++;
				}
				foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.NatOfBus44ADAJSon loopRow in ITR5.PARTA_PL.NatOfBus44ADA)
				{
					sprBusinessActivity_Sheet1.Cells[RowNo, 0].Text = loopRow.CodeADA;
					sprBusinessActivity_Sheet1.Cells[RowNo, 1].Text = loopRow.NameOfBusiness;
					sprBusinessActivity_Sheet1.Cells[RowNo, 2].Text = loopRow.Description;
					sprBusinessActivity_Sheet1.Cells[RowNo, 3].Text = "44ADA";
				}
			}
			sprPLAccount_Sheet1.Cells[118, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA).ToString();
			sprPLAccount_Sheet1.Cells[119, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA).ToString();
			sprPLAccount_Sheet1.Cells[120, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA).ToString();
			sprPLAccount_Sheet1.Cells[121, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsReceipt).ToString();
			sprPLAccount_Sheet1.Cells[122, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA).ToString();
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.NatOfBus44AE))
			{
				RowNo = Convert.ToInt16(sprBusinessActivity_Sheet1.NonEmptyRowCount);
				if (RowNo < 0)
				{
					RowNo = 0;
				}
				if (RowNo >= sprBusinessActivity_Sheet1.RowCount - 1)
				{
					sprBusinessActivity_Sheet1.RowCount++;
				}
				foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.NatOfBus44AEJson loopRow in ITR5.PARTA_PL.NatOfBus44AE)
				{
					sprBusinessActivity_Sheet1.Cells[RowNo, 0].Text = loopRow.CodeAE;
					sprBusinessActivity_Sheet1.Cells[RowNo, 1].Text = loopRow.NameOfBusiness;
					sprBusinessActivity_Sheet1.Cells[RowNo, 2].Text = loopRow.Description;
					sprBusinessActivity_Sheet1.Cells[RowNo, 3].Text = "44AE";
				}
			}
			if (!global::Microsoft.VisualBasic.Information.IsNothing(ITR5.PARTA_PL.GoodsDtlsUs44AE))
			{
				foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_PLJson.GoodsDtlsUs44AEJson loopRow in ITR5.PARTA_PL.GoodsDtlsUs44AE)
				{
					var ITR5Row = dtPL_44AE.NewRow();
					ITR5Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					ITR5Row["AY"] = TPITRMod1.strAY;
					ITR5Row["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
					ITR5Row["Col1"] = loopRow.RegNumberGoodsCarriage;
					ITR5Row["Col2"] = loopRow.OwnedLeasedHiredFlag;
					ITR5Row["Col3"] = loopRow.TonnageCapacity;
					ITR5Row["Col4"] = loopRow.HoldingPeriod;
					ITR5Row["Col5"] = loopRow.PresumptiveIncome;
					ITR5Row["ITRType"] = "ITR-5";
					dtPL_44AE.Rows.Add(ITR5Row);
				}
				sprPLAccount_Sheet1.Cells[123, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44EGoods).ToString();
			}
			sprPLAccount_Sheet1.Cells[123, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44E).ToString();
			txtSalRemrtnToPartnerFirm.Text = Conversion.Val(ITR5.PARTA_PL.SalRemrtnToPartnerFirm).ToString();
			sprPLAccount_Sheet1.Cells[125, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceipt).ToString();
			sprPLAccount_Sheet1.Cells[126, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode).ToString();
			sprPLAccount_Sheet1.Cells[127, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode).ToString();
			sprPLAccount_Sheet1.Cells[128, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfit).ToString();
			sprPLAccount_Sheet1.Cells[129, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.Expenses).ToString();
			sprPLAccount_Sheet1.Cells[130, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfit).ToString();
			sprPLAccount_Sheet1.Cells[132, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf).ToString();
			sprPLAccount_Sheet1.Cells[133, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf).ToString();
			sprPLAccount_Sheet1.Cells[134, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf).ToString();
			sprPLAccount_Sheet1.Cells[135, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf).ToString();
			sprPLAccount_Sheet1.Cells[136, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.ExpensesPrf).ToString();
			sprPLAccount_Sheet1.Cells[137, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfitPrf).ToString();
			sprPLAccount_Sheet1.Cells[138, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession).ToString();
			sprPLAccount_Sheet1.Cells[140, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.TurnverFrmSpecActivity).ToString();
			sprPLAccount_Sheet1.Cells[141, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.GrossProfit).ToString();
			sprPLAccount_Sheet1.Cells[142, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.Expenditure).ToString();
			sprPLAccount_Sheet1.Cells[143, ColNo].Text = Conversion.Val(ITR5.PARTA_PL.NetIncomeFrmSpecActivity).ToString();
		}
	}
 
}
