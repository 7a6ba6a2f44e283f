/*
 * Copies the profit-and-loss part of a parsed ITR-3 JSON object into the form's grids and detail
 * tables. Scalar amounts go into fixed rows of column 6 on the manufacturing, trading and P&L
 * sheets, each through Conversions.ToString. Repeating lists become DataRows in the dtPL_* tables
 * instead. Each such row is stamped with the assessee number and assessment year held in
 * TPITRMod1, plus the Tag of the matching column-5 cell. Business codes from the presumptive
 * sections are appended as rows on the business-activity sheet. The method only writes and
 * appends: nothing here clears cells or tables first, so they must be reset before a repeat
 * import.
 */
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3U_25
{
	private void ImportPartA_PL(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
	{
		// Column 6 holds the imported value in every sheet this method writes; column 5 cells
		// carry the row's description in their Tag, which the detail rows read later.
		int num = 6;
		// The whole manufacturing block is skipped when the return has no manufacturing account.
		// Inside it, OpeningInventory and ClosingStock are read without their own null checks, so
		// they must be present whenever ManufacturingAccount is.
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ManufacturingAccount))
		{
			sprManuAc_Sheet1.Cells[1, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckRawMat);
			sprManuAc_Sheet1.Cells[2, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs);
			sprManuAc_Sheet1.Cells[3, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngInvntryTotal);
			sprManuAc_Sheet1.Cells[4, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.Purchases);
			sprManuAc_Sheet1.Cells[5, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectWages);
			// DirectExpenses is written to row 10, below OthDirectExpenses in row 9, while rows 6
			// and 11 are not written by this block; keep this mapping if sheet rows are
			// rearranged.
			sprManuAc_Sheet1.Cells[10, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectExpenses);
			sprManuAc_Sheet1.Cells[7, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.CarriageInward);
			sprManuAc_Sheet1.Cells[8, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.PowerAndFuel);
			sprManuAc_Sheet1.Cells[9, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OthDirectExpenses);
			sprManuAc_Sheet1.Cells[12, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.IndirectWages);
			sprManuAc_Sheet1.Cells[13, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryRentAndRates);
			sprManuAc_Sheet1.Cells[14, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryInsurance);
			sprManuAc_Sheet1.Cells[15, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower);
			sprManuAc_Sheet1.Cells[16, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses);
			sprManuAc_Sheet1.Cells[17, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery);
			sprManuAc_Sheet1.Cells[18, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads);
			sprManuAc_Sheet1.Cells[19, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc);
			// Rows 21 to 23 take the closing-stock figures, and row 24 takes the cost of goods
			// produced straight from the JSON, not a total computed on the sheet.
			sprManuAc_Sheet1.Cells[21, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial);
			sprManuAc_Sheet1.Cells[22, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs);
			sprManuAc_Sheet1.Cells[23, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckTotal);
			sprManuAc_Sheet1.Cells[24, num].Text = Conversions.ToString(ITR3.ManufacturingAccount.CostOfGoodsPrdcd);
		}
		num = 6;
		// Trading-account rows are filled only when the return has a trading account; the P&L
		// block further down runs either way.
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.TradingAccount))
		{
			sprTrading_Sheet1.Cells[2, num].Text = Conversions.ToString(ITR3.TradingAccount.SaleOfGoods);
			sprTrading_Sheet1.Cells[3, num].Text = Conversions.ToString(ITR3.TradingAccount.SaleOfServices);
			// Each other-operating-revenue entry becomes one row in dtPL_TR_OOR rather than a
			// sheet cell; the sheet itself only shows the total, written to row 4 just after the
			// loop.
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.TradingAccount.OtherOperatingRevenueDtls))
			{
				try
				{
					foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.OtheroperatingrevenuedtlJSon otherOperatingRevenueDtl in ITR3.TradingAccount.OtherOperatingRevenueDtls)
					{
						System.Data.DataRow dataRow = dtPL_TR_OOR.NewRow();
						// AssesseeNo and AY come from shared module state in TPITRMod1, so these
						// must already hold the current assessee and year before the import runs,
						// or the rows are filed under the wrong key.
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						// Description is the Tag of the trading sheet's row-4 label cell, so every
						// detail row points back to the sheet line whose total it makes up.
						dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
						dataRow["Col1"] = otherOperatingRevenueDtl.OperatingRevenueName;
						dataRow["Col2"] = otherOperatingRevenueDtl.OperatingRevenueAmt;
						dataRow["ITRType"] = "ITR-3";
						dtPL_TR_OOR.Rows.Add(dataRow);
					}
				}
				finally
				{
				}
			}
			sprTrading_Sheet1.Cells[4, num].Text = Conversions.ToString(ITR3.TradingAccount.OperatingRevenueTotal);
			sprTrading_Sheet1.Cells[5, num].Text = Conversions.ToString(ITR3.TradingAccount.SalesGrossReceiptsTotal);
			sprTrading_Sheet1.Cells[6, num].Text = Conversions.ToString(ITR3.TradingAccount.GrossRcptFromProfession);
			// The excise, customs, VAT and GST block on the credit side fills rows 8 to 16 only
			// when that object exists; otherwise those rows keep whatever they held before.
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.TradingAccount.ExciseCustomsVAT))
			{
				sprTrading_Sheet1.Cells[8, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionExciseDuty);
				sprTrading_Sheet1.Cells[9, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.ServiceTax);
				sprTrading_Sheet1.Cells[10, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.VATorSaleTax);
				sprTrading_Sheet1.Cells[11, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax);
				sprTrading_Sheet1.Cells[12, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax);
				sprTrading_Sheet1.Cells[13, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax);
				sprTrading_Sheet1.Cells[14, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax);
				sprTrading_Sheet1.Cells[15, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess);
				sprTrading_Sheet1.Cells[16, num].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT);
			}
			sprTrading_Sheet1.Cells[17, num].Text = Conversions.ToString(ITR3.TradingAccount.TotRevenueFrmOperations);
			sprTrading_Sheet1.Cells[18, num].Text = Conversions.ToString(ITR3.TradingAccount.ClsngStckOfFinishedStcks);
			sprTrading_Sheet1.Cells[19, num].Text = Conversions.ToString(ITR3.TradingAccount.TardingAccTotCred);
			sprTrading_Sheet1.Cells[20, num].Text = Conversions.ToString(ITR3.TradingAccount.OpngStckOfFinishedStcks);
			sprTrading_Sheet1.Cells[21, num].Text = Conversions.ToString(ITR3.TradingAccount.Purchases);
			// DirectExpenses goes to row 26 and the detail total to row 25, while row 22 is not
			// written here.
			sprTrading_Sheet1.Cells[26, num].Text = Conversions.ToString(ITR3.TradingAccount.DirectExpenses);
			sprTrading_Sheet1.Cells[23, num].Text = Conversions.ToString(ITR3.TradingAccount.CarriageInward);
			sprTrading_Sheet1.Cells[24, num].Text = Conversions.ToString(ITR3.TradingAccount.PowerAndFuel);
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.TradingAccount.OtherIncDtls))
			{
				try
				{
					// Other direct-expense entries are stored in dtPL_TR_ODE, described by the Tag
					// of trading row 25, where the matching total goes after the loop.
					foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.OtherincdtlJSon otherIncDtl in ITR3.TradingAccount.OtherIncDtls)
					{
						System.Data.DataRow dataRow = dtPL_TR_ODE.NewRow();
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
						dataRow["Col1"] = otherIncDtl.NatureOfIncome;
						dataRow["Col2"] = otherIncDtl.Amount;
						dataRow["ITRType"] = "ITR-3";
						dtPL_TR_ODE.Rows.Add(dataRow);
					}
				}
				finally
				{
				}
			}
			sprTrading_Sheet1.Cells[25, num].Text = Conversions.ToString(ITR3.TradingAccount.DirectExpensesTotal);
			// On the debit side the duty figures sit one level deeper, under
			// DutyTaxPay.ExciseCustomsVAT. Only DutyTaxPay is null-checked, so the nested
			// ExciseCustomsVAT object must be present whenever DutyTaxPay is.
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.TradingAccount.DutyTaxPay))
			{
				sprTrading_Sheet1.Cells[28, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
				sprTrading_Sheet1.Cells[29, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
				sprTrading_Sheet1.Cells[30, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
				sprTrading_Sheet1.Cells[31, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
				sprTrading_Sheet1.Cells[32, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
				sprTrading_Sheet1.Cells[33, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
				sprTrading_Sheet1.Cells[34, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
				sprTrading_Sheet1.Cells[35, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
				sprTrading_Sheet1.Cells[36, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
				sprTrading_Sheet1.Cells[37, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
				sprTrading_Sheet1.Cells[38, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
				sprTrading_Sheet1.Cells[39, num].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
			}
			sprTrading_Sheet1.Cells[40, num].Text = Conversions.ToString(ITR3.TradingAccount.GoodsCostPrdcdFrmMA);
			sprTrading_Sheet1.Cells[41, num].Text = Conversions.ToString(ITR3.TradingAccount.GrossProfitFrmBusProf);
			sprTrading_Sheet1.Cells[42, num].Text = Conversions.ToString(ITR3.TradingAccount.TurnoverIntradayTrd);
			sprTrading_Sheet1.Cells[43, num].Text = Conversions.ToString(ITR3.TradingAccount.IncomeIntradayTrd);
		}
		// From here PARTA_PL, CreditsToPL and OthIncome are read without null checks, unlike the
		// two accounts above; a return missing any of them throws NullReferenceException at this
		// line.
		sprPLAccount_Sheet1.Cells[0, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
		sprPLAccount_Sheet1.Cells[2, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.RentInc);
		sprPLAccount_Sheet1.Cells[3, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Comissions);
		sprPLAccount_Sheet1.Cells[4, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Dividends);
		sprPLAccount_Sheet1.Cells[5, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.InterestInc);
		sprPLAccount_Sheet1.Cells[6, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
		sprPLAccount_Sheet1.Cells[7, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
		sprPLAccount_Sheet1.Cells[8, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv);
		sprPLAccount_Sheet1.Cells[9, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct);
		sprPLAccount_Sheet1.Cells[10, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
		sprPLAccount_Sheet1.Cells[11, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome);
		// Additional other-income entries go to dtPL_AOI, described by the Tag of P&L row 12. Row
		// 12 then receives MiscOthIncome, not a sum of these entries.
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls))
		{
			try
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.OtherIncDtlsJSon otherIncDtl2 in ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
				{
					System.Data.DataRow dataRow = dtPL_AOI.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
					dataRow["Col1"] = otherIncDtl2.NatureOfIncome;
					dataRow["Col2"] = otherIncDtl2.Amount;
					dataRow["ITRType"] = "ITR-3";
					dtPL_AOI.Rows.Add(dataRow);
				}
			}
			finally
			{
			}
		}
		// The scalar other-income figures and totals are written after the detail loop; the order
		// does not matter because the loop touches only the DataTable.
		sprPLAccount_Sheet1.Cells[12, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome);
		sprPLAccount_Sheet1.Cells[13, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome);
		sprPLAccount_Sheet1.Cells[14, num].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.TotCreditsToPL);
		sprPLAccount_Sheet1.Cells[15, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Freight);
		sprPLAccount_Sheet1.Cells[16, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ConsumptionOfStores);
		sprPLAccount_Sheet1.Cells[17, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PowerFuel);
		sprPLAccount_Sheet1.Cells[18, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RentExpdr);
		sprPLAccount_Sheet1.Cells[19, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RepairsBldg);
		sprPLAccount_Sheet1.Cells[20, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RepairMach);
		// Employee-compensation items fill rows 22 to 32; row 21 is not written by this method.
		sprPLAccount_Sheet1.Cells[22, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.SalsWages);
		sprPLAccount_Sheet1.Cells[23, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.Bonus);
		sprPLAccount_Sheet1.Cells[24, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.MedExpReimb);
		sprPLAccount_Sheet1.Cells[25, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveEncash);
		sprPLAccount_Sheet1.Cells[26, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveTravelBenft);
		sprPLAccount_Sheet1.Cells[27, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToSuperAnnFund);
		sprPLAccount_Sheet1.Cells[28, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToPF);
		sprPLAccount_Sheet1.Cells[29, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToGratFund);
		sprPLAccount_Sheet1.Cells[30, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToOthFund);
		sprPLAccount_Sheet1.Cells[31, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.OthEmpBenftExpdr);
		sprPLAccount_Sheet1.Cells[32, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.TotEmployeeComp);
		// Binary comparison, so only an exact uppercase "Y" shows "Yes". Lowercase "y", any other
		// text, or null, which CompareString treats as an empty string, all show "No".
		if (Operators.CompareString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
		{
			sprPLAccount_Sheet1.Cells[33, num].Text = "Yes";
		}
		else
		{
			sprPLAccount_Sheet1.Cells[33, num].Text = "No";
		}
		sprPLAccount_Sheet1.Cells[34, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AmtPaidToNonRes);
		sprPLAccount_Sheet1.Cells[36, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.MedInsur);
		sprPLAccount_Sheet1.Cells[37, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.LifeInsur);
		sprPLAccount_Sheet1.Cells[38, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.KeyManInsur);
		sprPLAccount_Sheet1.Cells[39, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.OthInsur);
		sprPLAccount_Sheet1.Cells[40, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.TotInsurances);
		sprPLAccount_Sheet1.Cells[41, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.StaffWelfareExp);
		sprPLAccount_Sheet1.Cells[42, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Entertainment);
		sprPLAccount_Sheet1.Cells[43, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Hospitality);
		sprPLAccount_Sheet1.Cells[44, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Conference);
		sprPLAccount_Sheet1.Cells[45, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.SalePromoExp);
		sprPLAccount_Sheet1.Cells[46, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Advertisement);
		// Commission, royalty and professional-consultancy blocks share one layout: non-resident
		// or other-company amount, then others, then total, in three consecutive rows with a
		// skipped row before each block.
		sprPLAccount_Sheet1.Cells[48, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.NonResOtherCompany);
		sprPLAccount_Sheet1.Cells[49, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Others);
		sprPLAccount_Sheet1.Cells[50, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Total);
		sprPLAccount_Sheet1.Cells[52, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.NonResOtherCompany);
		sprPLAccount_Sheet1.Cells[53, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Others);
		sprPLAccount_Sheet1.Cells[54, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Total);
		sprPLAccount_Sheet1.Cells[56, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.NonResOtherCompany);
		sprPLAccount_Sheet1.Cells[57, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Others);
		sprPLAccount_Sheet1.Cells[58, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Total);
		sprPLAccount_Sheet1.Cells[59, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.HotelBoardLodge);
		sprPLAccount_Sheet1.Cells[60, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.TravelExp);
		sprPLAccount_Sheet1.Cells[61, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ForeignTravelExp);
		sprPLAccount_Sheet1.Cells[62, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ConveyanceExp);
		sprPLAccount_Sheet1.Cells[63, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.TelephoneExp);
		sprPLAccount_Sheet1.Cells[64, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.GuestHouseExp);
		sprPLAccount_Sheet1.Cells[65, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ClubExp);
		sprPLAccount_Sheet1.Cells[66, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.FestivalCelebExp);
		sprPLAccount_Sheet1.Cells[67, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Scholarship);
		sprPLAccount_Sheet1.Cells[68, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Gift);
		sprPLAccount_Sheet1.Cells[69, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Donation);
		// Rates and taxes paid are read from RatesTaxesPays.ExciseCustomsVAT without null checks,
		// so both objects must be present. Rows 71 to 80 include a separate Cess row that the
		// trading-account duty blocks do not have.
		sprPLAccount_Sheet1.Cells[71, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
		sprPLAccount_Sheet1.Cells[72, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
		sprPLAccount_Sheet1.Cells[73, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
		sprPLAccount_Sheet1.Cells[74, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.Cess);
		sprPLAccount_Sheet1.Cells[75, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
		sprPLAccount_Sheet1.Cells[76, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
		sprPLAccount_Sheet1.Cells[77, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
		sprPLAccount_Sheet1.Cells[78, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
		sprPLAccount_Sheet1.Cells[79, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
		sprPLAccount_Sheet1.Cells[80, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
		sprPLAccount_Sheet1.Cells[81, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.AuditFee);
		// Other-expense detail entries go to dtPL_OthEx, described by P&L row 82's Tag, and row 82
		// then gets the scalar OtherExpenses amount.
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls))
		{
			try
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.DebitstoplJSon.OtherExpensesDtlsJson otherExpensesDtl in ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls)
				{
					System.Data.DataRow dataRow = dtPL_OthEx.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
					dataRow["Col1"] = otherExpensesDtl.ExpenseNature;
					dataRow["Col2"] = otherExpensesDtl.Amount;
					dataRow["ITRType"] = "ITR-3";
					dtPL_OthEx.Rows.Add(dataRow);
				}
			}
			finally
			{
			}
		}
		sprPLAccount_Sheet1.Cells[82, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.OtherExpenses);
		// The PAN-wise bad-debt list and its total fill table dtPL_BadD and row 83 only when
		// BadDebtDtls is present, and the list only when BadDebtAmtDtls is also present.
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls))
		{
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls))
			{
				try
				{
					foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.BadDebtAmtDtlsJSon badDebtAmtDtl in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls)
					{
						System.Data.DataRow dataRow = dtPL_BadD.NewRow();
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
						dataRow["Col1"] = badDebtAmtDtl.PAN;
						dataRow["Col2"] = badDebtAmtDtl.Amount;
						// Col3 carries the Aadhaar value next to the PAN in Col1, so one row
						// records both identifiers of the debtor.
						dataRow["Col3"] = badDebtAmtDtl.Aadhaar;
						dataRow["ITRType"] = "ITR-3";
						dtPL_BadD.Rows.Add(dataRow);
					}
				}
				finally
				{
				}
			}
			sprPLAccount_Sheet1.Cells[83, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtlsTotal);
		}
		// This check reads BadDebtDtls.OthersPANNotAvlblDtl directly, outside the BadDebtDtls null
		// check above, so it relies on BadDebtDtls being present.
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl))
		{
			try
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.OthersPANNotAvlblDtlJSon othersPANNotAvlblDtl in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl)
				{
					System.Data.DataRow dataRow = dtPL_OthBadD.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
					dataRow["Col1"] = othersPANNotAvlblDtl.Name;
					dataRow["Col2"] = othersPANNotAvlblDtl.FlatDoorBlockNumber;
					dataRow["Col3"] = othersPANNotAvlblDtl.PremisesBuildingName;
					dataRow["Col4"] = othersPANNotAvlblDtl.RoadStreetPostOffice;
					dataRow["Col5"] = othersPANNotAvlblDtl.AreaLocality;
					dataRow["Col6"] = othersPANNotAvlblDtl.TownCityDistrict;
					// State and country are stored as whatever TPITRMod1.DecodeState and
					// GetCountryName return for the codes, not as the raw codes.
					dataRow["Col7"] = TPITRMod1.DecodeState(othersPANNotAvlblDtl.StateCode);
					dataRow["Col8"] = TPITRMod1.GetCountryName(othersPANNotAvlblDtl.CountryCode);
					dataRow["Col9"] = othersPANNotAvlblDtl.PinCode;
					// Conversion.Val yields 0 for an empty or non-numeric PIN, so such a PIN is
					// replaced by ZipCode. For example, PinCode "" gives Val 0 and Col9 takes
					// ZipCode, while a six-digit numeric PIN stays as it is.
					if (Conversion.Val(othersPANNotAvlblDtl.PinCode) == 0)
					{
						dataRow["Col9"] = othersPANNotAvlblDtl.ZipCode;
					}
					dataRow["Col10"] = othersPANNotAvlblDtl.Amount;
					// Row 84 is a running sum. It reads the cell's current value, adds this
					// entry's amount and writes it back, so amounts of 1000 and 2500 over an empty
					// cell give 3500. Any value already in the cell before the import is added to
					// as well.
					sprPLAccount_Sheet1.Cells[84, num].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, num].Value)) + Conversion.Val(othersPANNotAvlblDtl.Amount));
					dataRow["ITRType"] = "ITR-3";
					dtPL_OthBadD.Rows.Add(dataRow);
				}
			}
			finally
			{
			}
		}
		// Rows 85 and 86 also read BadDebtDtls without a null check, and row 86 holds the JSON's
		// own bad-debt total rather than a sum of rows 83 to 85.
		sprPLAccount_Sheet1.Cells[85, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersAmtLt1Lakh);
		sprPLAccount_Sheet1.Cells[86, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebt);
		sprPLAccount_Sheet1.Cells[87, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProvForBadDoubtDebt);
		sprPLAccount_Sheet1.Cells[88, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.OthProvisionsExpdr);
		// PBIDTA, interest, depreciation and PBT are copied as given in the JSON; nothing here
		// recomputes them from the rows above.
		sprPLAccount_Sheet1.Cells[89, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PBIDTA);
		sprPLAccount_Sheet1.Cells[91, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.NonResOtherCompany);
		sprPLAccount_Sheet1.Cells[92, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.Others);
		sprPLAccount_Sheet1.Cells[93, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.InterestExpdr);
		sprPLAccount_Sheet1.Cells[94, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.DepreciationAmort);
		sprPLAccount_Sheet1.Cells[95, num].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PBT);
		// The tax-provision and appropriation figures fill rows 96 to 102 and are read from
		// TaxProvAppr without a null check.
		sprPLAccount_Sheet1.Cells[96, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvForCurrTax);
		sprPLAccount_Sheet1.Cells[97, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvDefTax);
		sprPLAccount_Sheet1.Cells[98, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProfitAfterTax);
		sprPLAccount_Sheet1.Cells[99, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.BalBFPrevYr);
		sprPLAccount_Sheet1.Cells[100, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.AmtAvlAppr);
		sprPLAccount_Sheet1.Cells[101, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.TrfToReserves);
		sprPLAccount_Sheet1.Cells[102, num].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProprietorAccBalTrf);
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.PersumptiveInc44AD))
		{
			// The 44AD figures are not written in sheet order. The total turnover goes to row 107
			// below its three breakdown rows 104 to 106, and the total presumptive income goes to
			// row 111 below the two rate rows 109 and 110.
			sprPLAccount_Sheet1.Cells[107, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt);
			sprPLAccount_Sheet1.Cells[104, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank);
			sprPLAccount_Sheet1.Cells[105, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash);
			sprPLAccount_Sheet1.Cells[106, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode);
			sprPLAccount_Sheet1.Cells[111, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD);
			sprPLAccount_Sheet1.Cells[109, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per);
			sprPLAccount_Sheet1.Cells[110, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per);
		}
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.NatOfBus44AD))
		{
			// The checked block makes the short casts and the increments throw OverflowException
			// instead of wrapping, so a row count above 32767 stops the import here.
			checked
			{
				// Starting at NonEmptyRowCount appends the 44AD codes below the rows the sheet
				// already reports as filled, rather than overwriting them.
				int num2 = (int)(short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
				if (num2 < 0)
				{
					num2 = 0;
				}
				// Keeps at least one spare row below the insertion point. For example, with
				// RowCount 5 and a start of 4, the sheet grows to 6 before writing row 4.
				if ((short)num2 >= sprBusinessActivity_Sheet1.RowCount - 1)
				{
					FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet = sprBusinessActivity_Sheet1;
					sprBusinessActivity_Sheet.RowCount++;
				}
				try
				{
					foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.NatOfBus44ADJSon item in ITR3.PARTA_PL.NatOfBus44AD)
					{
						sprBusinessActivity_Sheet1.Cells[num2, 0].Text = item.CodeAD;
						sprBusinessActivity_Sheet1.Cells[num2, 1].Text = item.NameOfBusiness;
						sprBusinessActivity_Sheet1.Cells[num2, 2].Text = item.Description;
						// Column 3 tags each row with its section label, which is the only way
						// these rows are told apart from the 44ADA and 44AE rows appended below.
						sprBusinessActivity_Sheet1.Cells[num2, 3].Text = "44AD";
						num2++;
						// After each write the sheet grows so that one empty row always follows
						// the last one written. With RowCount 5 and a start of 3: write row 3,
						// index 4 hits the limit and RowCount becomes 6; write row 4, index 5 and
						// RowCount becomes 7.
						if (num2 >= sprBusinessActivity_Sheet1.RowCount - 1)
						{
							sprBusinessActivity_Sheet1.RowCount++;
						}
					}
				}
				finally
				{
				}
			}
		}
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.PersumptiveInc44ADA))
		{
			// The 44ADA figures are filled only when that object exists. The gross receipt goes to
			// row 116, after its bank, cash and other-mode breakdown rows 113 to 115.
			sprPLAccount_Sheet1.Cells[113, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA);
			sprPLAccount_Sheet1.Cells[114, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA);
			sprPLAccount_Sheet1.Cells[115, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA);
			sprPLAccount_Sheet1.Cells[116, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsReceipt);
			sprPLAccount_Sheet1.Cells[117, num].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA);
		}
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.NatOfBus44ADA))
		{
			checked
			{
				// NonEmptyRowCount is read again here, so the 44ADA codes land below the 44AD rows
				// just written, with the same spare-row rule.
				int num3 = (int)(short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
				if (num3 < 0)
				{
					num3 = 0;
				}
				if ((short)num3 >= sprBusinessActivity_Sheet1.RowCount - 1)
				{
					FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet = sprBusinessActivity_Sheet1;
					sprBusinessActivity_Sheet.RowCount++;
				}
				try
				{
					foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.NatOfBus44ADAJSon item2 in ITR3.PARTA_PL.NatOfBus44ADA)
					{
						sprBusinessActivity_Sheet1.Cells[num3, 0].Text = item2.CodeADA;
						sprBusinessActivity_Sheet1.Cells[num3, 1].Text = item2.NameOfBusiness;
						sprBusinessActivity_Sheet1.Cells[num3, 2].Text = item2.Description;
						sprBusinessActivity_Sheet1.Cells[num3, 3].Text = "44ADA";
						num3++;
						if (num3 >= sprBusinessActivity_Sheet1.RowCount - 1)
						{
							sprBusinessActivity_Sheet1.RowCount++;
						}
					}
				}
				finally
				{
				}
			}
		}
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.NatOfBus44AE))
		{
			checked
			{
				// The same append pattern places the 44AE codes after any 44AD and 44ADA rows,
				// labelled "44AE" in column 3.
				int num4 = (int)(short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
				if (num4 < 0)
				{
					num4 = 0;
				}
				if ((short)num4 >= sprBusinessActivity_Sheet1.RowCount - 1)
				{
					FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet = sprBusinessActivity_Sheet1;
					sprBusinessActivity_Sheet.RowCount++;
				}
				try
				{
					foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.NatOfBus44AEJSon item3 in ITR3.PARTA_PL.NatOfBus44AE)
					{
						sprBusinessActivity_Sheet1.Cells[num4, 0].Text = item3.CodeAE;
						sprBusinessActivity_Sheet1.Cells[num4, 1].Text = item3.NameOfBusiness;
						sprBusinessActivity_Sheet1.Cells[num4, 2].Text = item3.Description;
						sprBusinessActivity_Sheet1.Cells[num4, 3].Text = "44AE";
						num4++;
						if (num4 >= sprBusinessActivity_Sheet1.RowCount - 1)
						{
							sprBusinessActivity_Sheet1.RowCount++;
						}
					}
				}
				finally
				{
				}
			}
		}
		if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.PARTA_PL.GoodsDtlsUs44AE))
		{
			try
			{
				// Each goods carriage under 44AE becomes one dtPL_44AE row: registration number,
				// owned, leased or hired flag, tonnage, holding period and presumptive income in
				// Col1 to Col5.
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.GoodsDtlsUs44AEJSon item4 in ITR3.PARTA_PL.GoodsDtlsUs44AE)
				{
					System.Data.DataRow dataRow = dtPL_44AE.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[118, 5].Tag);
					dataRow["Col1"] = item4.RegNumberGoodsCarriage;
					dataRow["Col2"] = item4.OwnedLeasedHiredFlag;
					dataRow["Col3"] = item4.TonnageCapacity;
					dataRow["Col4"] = item4.HoldingPeriod;
					dataRow["Col5"] = item4.PresumptiveIncome;
					dataRow["ITRType"] = "ITR-3";
					dtPL_44AE.Rows.Add(dataRow);
				}
			}
			finally
			{
			}
			// Row 118 gets the 44AE total only when the vehicle list is present; otherwise the
			// cell is left untouched.
			sprPLAccount_Sheet1.Cells[118, num].Text = Conversions.ToString(ITR3.PARTA_PL.TotalPrsumptvIncUs44EGoods);
		}
		// The no-books-of-account figures are read without a null check. Business receipts, gross
		// profit, expenses and net profit fill rows 120 to 125, the profession counterparts fill
		// rows 127 to 132, and row 133 takes the combined total.
		sprPLAccount_Sheet1.Cells[120, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
		sprPLAccount_Sheet1.Cells[121, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode);
		sprPLAccount_Sheet1.Cells[122, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode);
		sprPLAccount_Sheet1.Cells[123, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfit);
		sprPLAccount_Sheet1.Cells[124, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.Expenses);
		sprPLAccount_Sheet1.Cells[125, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfit);
		sprPLAccount_Sheet1.Cells[127, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf);
		sprPLAccount_Sheet1.Cells[128, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf);
		sprPLAccount_Sheet1.Cells[129, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf);
		sprPLAccount_Sheet1.Cells[130, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf);
		sprPLAccount_Sheet1.Cells[131, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.ExpensesPrf);
		sprPLAccount_Sheet1.Cells[132, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfitPrf);
		sprPLAccount_Sheet1.Cells[133, num].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession);
		// Rows 135 to 138 take the specified-activity turnover, gross profit, expenditure and net
		// income as given in the JSON, and are the last cells this method writes.
		sprPLAccount_Sheet1.Cells[135, num].Text = Conversions.ToString(ITR3.PARTA_PL.TurnverFrmSpecActivity);
		sprPLAccount_Sheet1.Cells[136, num].Text = Conversions.ToString(ITR3.PARTA_PL.GrossProfit);
		sprPLAccount_Sheet1.Cells[137, num].Text = Conversions.ToString(ITR3.PARTA_PL.Expenditure);
		sprPLAccount_Sheet1.Cells[138, num].Text = Conversions.ToString(ITR3.PARTA_PL.NetIncomeFrmSpecActivity);
	}
}
