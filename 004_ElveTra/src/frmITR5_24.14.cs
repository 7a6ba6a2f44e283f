/*
 * Copies a parsed ITR-5 JSON return into this form's spread sheets and detail tables.
 * ImportPartA_PL works through the manufacturing account, then the trading account, then the Part
 * A profit-and-loss section. For each one it writes every amount as text into a fixed row of
 * column 6 of the matching sheet. Lists of items in the JSON do not go into cells; each element
 * becomes a new row in a form-level DataTable, stamped with the assessee number and assessment
 * year from TPITRMod1. Business activity codes are appended below the rows already in the business
 * activity sheet, which grows as needed. The hard-coded row indices are the only link between a
 * JSON field and its cell, so any change to a sheet's row layout needs the same change here.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_24MainJson.ITRJson;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
	/// <summary>
	/// Reads ITR5, which is passed by reference but never reassigned here. ManufacturingAccount and
	/// TradingAccount are optional and skipped when null. PARTA_PL and its nested groups
	/// (CreditsToPL, OthIncome, DebitsToPL, DebitPlAcnt, EmployeeComp, Insurances, TaxProvAppr and
	/// the presumptive and no-books groups) are read with no null test, so they must all be
	/// present. This method only adds rows to the DataTables and removes none, so rows already
	/// there stay next to the new ones.
	/// </summary>
	private void ImportPartA_PL(ref ITR5Json ITR5)
	{
		// In the manufacturing, trading and P&L sheets, column 6 holds the amount. Column 5 of the
		// same row carries the Tag that becomes the Description of any detail rows for that line.
		short amountCol = 6;
		// When the manufacturing account is missing, rows 1 to 24 of its sheet keep whatever they
		// already show.
		if (!Information.IsNothing(ITR5.ManufacturingAccount))
		{
			// Each amount goes through Val and back to a string, so the cell gets a plain number.
			// For example, 1500.00 is written as 1500, and text such as 12abc keeps only its
			// leading 12. OpeningInventory is read without its own null test.
			sprManuAc_Sheet1.Cells[1, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
			sprManuAc_Sheet1.Cells[2, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
			sprManuAc_Sheet1.Cells[3, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
			sprManuAc_Sheet1.Cells[4, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.Purchases));
			sprManuAc_Sheet1.Cells[5, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectWages));
			// Direct expenses go to row 10, after rows 7 to 9, because rows follow the sheet
			// layout and not the order of the JSON fields.
			sprManuAc_Sheet1.Cells[10, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectExpenses));
			sprManuAc_Sheet1.Cells[7, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.CarriageInward));
			sprManuAc_Sheet1.Cells[8, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.PowerAndFuel));
			sprManuAc_Sheet1.Cells[9, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
			sprManuAc_Sheet1.Cells[12, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.IndirectWages));
			sprManuAc_Sheet1.Cells[13, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
			sprManuAc_Sheet1.Cells[14, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryInsurance));
			sprManuAc_Sheet1.Cells[15, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
			sprManuAc_Sheet1.Cells[16, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
			sprManuAc_Sheet1.Cells[17, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
			sprManuAc_Sheet1.Cells[18, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
			sprManuAc_Sheet1.Cells[19, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
			// ClosingStock is also read with no separate test, so it must exist whenever
			// ManufacturingAccount does; row 20 is left untouched.
			sprManuAc_Sheet1.Cells[21, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
			sprManuAc_Sheet1.Cells[22, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
			sprManuAc_Sheet1.Cells[23, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckTotal));
			sprManuAc_Sheet1.Cells[24, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.ManufacturingAccount.CostOfGoodsPrdcd));
		}
		// The trading account is optional in the same way. Its two lists and two tax groups are
		// each checked on their own below.
		if (!Information.IsNothing(ITR5.TradingAccount))
		{
			// Row 1 is not written; sales of goods and of services start at row 2.
			sprTrading_Sheet1.Cells[2, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.SaleOfGoods));
			sprTrading_Sheet1.Cells[3, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.SaleOfServices));
			// Other operating revenue items become rows of dtPL_TR_OOR rather than cells; only
			// their total reaches the sheet, in row 4.
			if (!Information.IsNothing(ITR5.TradingAccount.OtherOperatingRevenueDtls))
			{
				foreach (ITR5Json.TradingAccountJson.OtherOperatingRevenueDtlsJson otherOperatingRevenueDtl in ITR5.TradingAccount.OtherOperatingRevenueDtls)
				{
					// Each row is keyed by TPITRMod1.intAssesseeNo and strAY. Col1 takes the
					// revenue name and Col2 its amount exactly as the JSON gives it, without Val.
					DataRow row = dtPL_TR_OOR.NewRow();
					row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					row["AY"] = TPITRMod1.strAY;
					// Description is the Tag of column 5 in row 4, the row that receives the total
					// just after the loop, which ties these detail rows to that sheet line.
					row["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
					row["Col1"] = otherOperatingRevenueDtl.OperatingRevenueName;
					row["Col2"] = otherOperatingRevenueDtl.OperatingRevenueAmt;
					// The same ITR-5 literal marks the rows of every detail table filled in this
					// method.
					row["ITRType"] = "ITR-5";
					dtPL_TR_OOR.Rows.Add(row);
				}
			}
			// The total comes from OperatingRevenueTotal in the JSON and is not summed from the
			// detail rows just added, so the two show whatever the file holds even if they differ.
			sprTrading_Sheet1.Cells[4, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.OperatingRevenueTotal));
			sprTrading_Sheet1.Cells[5, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.SalesGrossReceiptsTotal));
			sprTrading_Sheet1.Cells[6, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.GrossRcptFromProfession));
			// Duties and taxes on revenue fill rows 8 to 16 only when the ExciseCustomsVAT group
			// exists; otherwise those rows are left as they were.
			if (!Information.IsNothing(ITR5.TradingAccount.ExciseCustomsVAT))
			{
				sprTrading_Sheet1.Cells[8, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
				sprTrading_Sheet1.Cells[9, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.ServiceTax));
				sprTrading_Sheet1.Cells[10, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
				sprTrading_Sheet1.Cells[11, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
				sprTrading_Sheet1.Cells[12, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
				sprTrading_Sheet1.Cells[13, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
				sprTrading_Sheet1.Cells[14, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
				sprTrading_Sheet1.Cells[15, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
				sprTrading_Sheet1.Cells[16, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
			}
			// Row 17 takes the revenue-from-operations total, and rows 18 and 19 take the closing
			// stock and the credit-side total of the trading account.
			sprTrading_Sheet1.Cells[17, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.TotRevenueFrmOperations));
			sprTrading_Sheet1.Cells[18, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.ClsngStckOfFinishedStcks));
			sprTrading_Sheet1.Cells[19, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.TardingAccTotCred));
			sprTrading_Sheet1.Cells[20, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.OpngStckOfFinishedStcks));
			sprTrading_Sheet1.Cells[21, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.Purchases));
			// Direct expenses land in row 26, below row 25, which holds the other-direct-expenses
			// total; carriage and power fill rows 23 and 24.
			sprTrading_Sheet1.Cells[26, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DirectExpenses));
			sprTrading_Sheet1.Cells[23, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.CarriageInward));
			sprTrading_Sheet1.Cells[24, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.PowerAndFuel));
			if (!Information.IsNothing(ITR5.TradingAccount.OtherDirectExpenses))
			{
				// Other direct expense items become dtPL_TR_ODE rows: the nature goes in Col1 and
				// the amount in Col2. They are described by row 25's Tag, the row that receives
				// DirectExpensesTotal right after.
				foreach (ITR5Json.TradingAccountJson.OtherDirectExpensesJson otherDirectExpense in ITR5.TradingAccount.OtherDirectExpenses)
				{
					DataRow row = dtPL_TR_ODE.NewRow();
					row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					row["AY"] = TPITRMod1.strAY;
					row["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
					row["Col1"] = otherDirectExpense.NatureOfDirectExpense;
					row["Col2"] = otherDirectExpense.Amount;
					row["ITRType"] = "ITR-5";
					dtPL_TR_ODE.Rows.Add(row);
				}
			}
			sprTrading_Sheet1.Cells[25, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DirectExpensesTotal));
			// The && stops at the first null, so DutyTaxPay.ExciseCustomsVAT is read only when
			// DutyTaxPay exists. Both groups must be present for rows 28 to 39 to be filled.
			if (!Information.IsNothing(ITR5.TradingAccount.DutyTaxPay) && !Information.IsNothing(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT))
			{
				sprTrading_Sheet1.Cells[28, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
				sprTrading_Sheet1.Cells[29, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
				sprTrading_Sheet1.Cells[30, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
				sprTrading_Sheet1.Cells[31, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
				sprTrading_Sheet1.Cells[32, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
				sprTrading_Sheet1.Cells[33, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
				sprTrading_Sheet1.Cells[34, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
				sprTrading_Sheet1.Cells[35, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
				sprTrading_Sheet1.Cells[36, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
				sprTrading_Sheet1.Cells[37, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
				sprTrading_Sheet1.Cells[38, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
				sprTrading_Sheet1.Cells[39, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
			}
			// Cost of goods produced is read from the trading account's own GoodsCostPrdcdFrmMA
			// field, not copied from row 24 of the manufacturing sheet.
			sprTrading_Sheet1.Cells[40, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.GoodsCostPrdcdFrmMA));
			sprTrading_Sheet1.Cells[41, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.GrossProfitFrmBusProf));
			// Rows 42 and 43 take intraday trading turnover and income.
			sprTrading_Sheet1.Cells[42, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.IntradayTradingTurnOver));
			sprTrading_Sheet1.Cells[43, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.TradingAccount.IntradayTradingIncome));
		}
		// From here on nothing is null-checked. A return without PARTA_PL throws
		// NullReferenceException on this line, and the manufacturing and trading sheets keep what
		// was already written to them.
		sprPLAccount_Sheet1.Cells[0, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
		// Other income starts at row 2, leaving row 1 unwritten, and runs down to row 11.
		sprPLAccount_Sheet1.Cells[2, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.RentInc));
		sprPLAccount_Sheet1.Cells[3, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Comissions));
		sprPLAccount_Sheet1.Cells[4, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Dividends));
		sprPLAccount_Sheet1.Cells[5, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
		sprPLAccount_Sheet1.Cells[6, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
		sprPLAccount_Sheet1.Cells[7, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
		sprPLAccount_Sheet1.Cells[8, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
		sprPLAccount_Sheet1.Cells[9, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
		sprPLAccount_Sheet1.Cells[10, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
		sprPLAccount_Sheet1.Cells[11, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));
		// Other income details become dtPL_AOI rows (nature in Col1, amount in Col2), tied to row
		// 12, which then receives MiscOthIncome.
		if (!Information.IsNothing(ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls))
		{
			foreach (ITR5Json.PARTA_PLJson.CreditsToPLJson.OthIncomeJson.OtherIncDtlsJson otherIncDtl in ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
			{
				DataRow row = dtPL_AOI.NewRow();
				row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				row["AY"] = TPITRMod1.strAY;
				row["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
				row["Col1"] = otherIncDtl.NatureOfIncome;
				row["Col2"] = otherIncDtl.Amount;
				row["ITRType"] = "ITR-5";
				dtPL_AOI.Rows.Add(row);
			}
		}
		sprPLAccount_Sheet1.Cells[12, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
		// Row 13 is total other income and row 14 total credits. Debits start at row 15.
		sprPLAccount_Sheet1.Cells[13, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
		sprPLAccount_Sheet1.Cells[14, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.CreditsToPL.TotCreditsToPL));
		sprPLAccount_Sheet1.Cells[15, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));
		sprPLAccount_Sheet1.Cells[16, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
		sprPLAccount_Sheet1.Cells[17, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
		sprPLAccount_Sheet1.Cells[18, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));
		sprPLAccount_Sheet1.Cells[19, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
		sprPLAccount_Sheet1.Cells[20, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));
		// Row 21 receives nothing here; employee compensation runs from row 22 to its total in row
		// 32.
		sprPLAccount_Sheet1.Cells[22, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
		sprPLAccount_Sheet1.Cells[23, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));
		sprPLAccount_Sheet1.Cells[24, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));
		sprPLAccount_Sheet1.Cells[25, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
		sprPLAccount_Sheet1.Cells[26, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
		sprPLAccount_Sheet1.Cells[27, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
		sprPLAccount_Sheet1.Cells[28, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
		sprPLAccount_Sheet1.Cells[29, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
		sprPLAccount_Sheet1.Cells[30, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
		sprPLAccount_Sheet1.Cells[31, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
		sprPLAccount_Sheet1.Cells[32, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));
		// CompareString with false does a binary, case-sensitive comparison, so the cell shows Yes
		// only for exactly "Y". A value of "y", "N", an empty string or a missing value all show
		// No.
		if (Operators.CompareString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
		{
			sprPLAccount_Sheet1.Cells[33, amountCol].Text = "Yes";
		}
		else
		{
			sprPLAccount_Sheet1.Cells[33, amountCol].Text = "No";
		}
		// Row 34 takes the amount paid to non-residents whatever the Yes/No answer above.
		sprPLAccount_Sheet1.Cells[34, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));
		// Insurance fills rows 36 to 40 with its total last; row 35 is not written.
		sprPLAccount_Sheet1.Cells[36, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
		sprPLAccount_Sheet1.Cells[37, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
		sprPLAccount_Sheet1.Cells[38, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
		sprPLAccount_Sheet1.Cells[39, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
		sprPLAccount_Sheet1.Cells[40, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));
		// Rows 41 to 46 take single expense figures that have no sub-groups.
		sprPLAccount_Sheet1.Cells[41, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
		sprPLAccount_Sheet1.Cells[42, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
		sprPLAccount_Sheet1.Cells[43, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
		sprPLAccount_Sheet1.Cells[44, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
		sprPLAccount_Sheet1.Cells[45, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
		sprPLAccount_Sheet1.Cells[46, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));
		// Commission, royalty and professional fees each fill three rows (non-resident other
		// company, others, total), each group after one unwritten row: 48 to 50, 52 to 54 and 56
		// to 58.
		sprPLAccount_Sheet1.Cells[48, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
		sprPLAccount_Sheet1.Cells[49, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
		sprPLAccount_Sheet1.Cells[50, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));
		sprPLAccount_Sheet1.Cells[52, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
		sprPLAccount_Sheet1.Cells[53, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
		sprPLAccount_Sheet1.Cells[54, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));
		sprPLAccount_Sheet1.Cells[56, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
		sprPLAccount_Sheet1.Cells[57, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
		sprPLAccount_Sheet1.Cells[58, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));
		// Rows 59 to 69 take single expense figures again.
		sprPLAccount_Sheet1.Cells[59, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
		sprPLAccount_Sheet1.Cells[60, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
		sprPLAccount_Sheet1.Cells[61, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
		sprPLAccount_Sheet1.Cells[62, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
		sprPLAccount_Sheet1.Cells[63, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
		sprPLAccount_Sheet1.Cells[64, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
		sprPLAccount_Sheet1.Cells[65, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
		sprPLAccount_Sheet1.Cells[66, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
		sprPLAccount_Sheet1.Cells[67, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
		sprPLAccount_Sheet1.Cells[68, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
		sprPLAccount_Sheet1.Cells[69, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));
		// Rates and taxes fill rows 71 to 80, with Cess in row 74. This group is read without a
		// null test, unlike the matching groups in the trading sheet.
		sprPLAccount_Sheet1.Cells[71, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
		sprPLAccount_Sheet1.Cells[72, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
		sprPLAccount_Sheet1.Cells[73, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
		sprPLAccount_Sheet1.Cells[74, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
		sprPLAccount_Sheet1.Cells[75, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
		sprPLAccount_Sheet1.Cells[76, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
		sprPLAccount_Sheet1.Cells[77, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
		sprPLAccount_Sheet1.Cells[78, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
		sprPLAccount_Sheet1.Cells[79, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
		sprPLAccount_Sheet1.Cells[80, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));
		// Rows 81 and 82 take the audit fee and salary remuneration.
		sprPLAccount_Sheet1.Cells[81, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));
		sprPLAccount_Sheet1.Cells[82, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalRemuneration));
		// Other expense details become dtPL_OthEx rows (nature in Col1, amount in Col2), described
		// by row 83's Tag.
		if (!Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
		{
			foreach (ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.OtherExpensesDtlsJson otherExpensesDtl in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
			{
				DataRow row = dtPL_OthEx.NewRow();
				row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				row["AY"] = TPITRMod1.strAY;
				row["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
				row["Col1"] = otherExpensesDtl.ExpenseNature;
				row["Col2"] = otherExpensesDtl.Amount;
				row["ITRType"] = "ITR-5";
				dtPL_OthEx.Rows.Add(row);
			}
		}
		// OtherExpenses is converted with ToString alone, not through Val, so the cell shows the
		// value's own string form with no numeric clean-up.
		sprPLAccount_Sheet1.Cells[83, amountCol].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
		// When BadDebtDtls is missing, rows 84 to 87 keep whatever they already show.
		if (!Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls))
		{
			if (!Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
			{
				// Each bad-debt entry becomes a dtPL_BadD row, with PAN in Col1, the amount in
				// Col2 and Aadhaar in Col3.
				foreach (ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.BadDebtDtlsJson.BadDebtAmtDtlsJSon badDebtAmtDtl in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
				{
					DataRow row = dtPL_BadD.NewRow();
					row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					row["AY"] = TPITRMod1.strAY;
					row["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
					row["Col1"] = badDebtAmtDtl.PAN;
					row["Col2"] = badDebtAmtDtl.Amount;
					row["Col3"] = badDebtAmtDtl.Aadhaar;
					row["ITRType"] = "ITR-5";
					dtPL_BadD.Rows.Add(row);
				}
			}
			// Like OtherExpenses, this total goes through ToString only, without Val.
			sprPLAccount_Sheet1.Cells[84, amountCol].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal);
			if (!Information.IsNothing(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
			{
				// These entries carry a name and address instead of a PAN. They fill Col1 to Col10
				// of dtPL_OthBadD and, unlike every other list here, their amounts are also added
				// up into the sheet.
				foreach (ITR5Json.PARTA_PLJson.DebitsToPLJson.DebitPlAcntJson.BadDebtDtlsJson.OthersPANNotAvlblDtlJSon othersPANNotAvlblDtl in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
				{
					DataRow row = dtPL_OthBadD.NewRow();
					row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					row["AY"] = TPITRMod1.strAY;
					row["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
					row["Col1"] = othersPANNotAvlblDtl.Name;
					row["Col2"] = othersPANNotAvlblDtl.FlatDoorBlockNumber;
					row["Col3"] = othersPANNotAvlblDtl.PremisesBuildingName;
					row["Col4"] = othersPANNotAvlblDtl.RoadStreetPostOffice;
					row["Col5"] = othersPANNotAvlblDtl.AreaLocality;
					row["Col6"] = othersPANNotAvlblDtl.TownCityDistrict;
					// State and country codes are turned into text by TPITRMod1.DecodeState and
					// GetCountryName before they are stored.
					row["Col7"] = TPITRMod1.DecodeState(othersPANNotAvlblDtl.StateCode);
					row["Col8"] = TPITRMod1.GetCountryName(othersPANNotAvlblDtl.CountryCode);
					row["Col9"] = othersPANNotAvlblDtl.PinCode;
					// Val gives 0 for an empty, zero or non-numeric pin code, and in that case
					// ZipCode replaces it in Col9. A pin such as 123456 is kept.
					if (Conversion.Val(othersPANNotAvlblDtl.PinCode) == 0.0)
					{
						row["Col9"] = othersPANNotAvlblDtl.ZipCode;
					}
					row["Col10"] = othersPANNotAvlblDtl.Amount;
					// Row 85 is a running sum: each amount is added to the cell's current Value.
					// Starting from 0, amounts 50000 and 30000 make the cell 50000 and then 80000.
					// If the cell already held a number before the import, the sum starts from
					// that number.
					sprPLAccount_Sheet1.Cells[85, amountCol].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[85, amountCol].Value) + Conversion.Val(othersPANNotAvlblDtl.Amount));
					row["ITRType"] = "ITR-5";
					dtPL_OthBadD.Rows.Add(row);
				}
			}
			// Rows 86 and 87 come straight from the JSON fields and do not use the sum above.
			sprPLAccount_Sheet1.Cells[86, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh));
			sprPLAccount_Sheet1.Cells[87, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt));
		}
		// Provisions and PBIDTA fill rows 88 to 90 whether or not bad-debt data was present.
		sprPLAccount_Sheet1.Cells[88, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt));
		sprPLAccount_Sheet1.Cells[89, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr));
		sprPLAccount_Sheet1.Cells[90, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA));
		// Interest is split by payee into rows 93, 94, 96 and 97, with the total in row 98. Rows
		// 91, 92 and 95 are not written.
		sprPLAccount_Sheet1.Cells[93, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany));
		sprPLAccount_Sheet1.Cells[94, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others));
		sprPLAccount_Sheet1.Cells[96, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResPartners));
		sprPLAccount_Sheet1.Cells[97, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResOthers));
		sprPLAccount_Sheet1.Cells[98, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr));
		// Rows 99 and 100 take depreciation and profit before tax.
		sprPLAccount_Sheet1.Cells[99, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort));
		sprPLAccount_Sheet1.Cells[100, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT));
		// The tax provision and appropriation group fills rows 101 to 107. Only TrfToReserves is
		// read from its Appropriations sub-group.
		sprPLAccount_Sheet1.Cells[101, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax));
		sprPLAccount_Sheet1.Cells[102, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax));
		sprPLAccount_Sheet1.Cells[103, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax));
		sprPLAccount_Sheet1.Cells[104, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr));
		sprPLAccount_Sheet1.Cells[105, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr));
		sprPLAccount_Sheet1.Cells[106, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves));
		sprPLAccount_Sheet1.Cells[107, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));
		// activityRow is where the next code is written in the business activity sheet. It is
		// recomputed from NonEmptyRowCount before each of the 44AD, 44ADA and 44AE lists, so each
		// list starts below the rows counted as filled at that moment.
		short activityRow = 0;
		if (!Information.IsNothing(ITR5.PARTA_PL.NatOfBus44AD))
		{
			// The checked cast throws OverflowException if NonEmptyRowCount is above 32767, the
			// largest short.
			activityRow = checked((short)sprBusinessActivity_Sheet1.NonEmptyRowCount);
			// A negative count is clamped to 0 so the first code goes in row 0.
			if (activityRow < 0)
			{
				activityRow = 0;
			}
			// Adds one spare row when the start is at or past the last row. Example: RowCount 5
			// and NonEmptyRowCount 4 give activityRow 4; 4 >= 4, so RowCount becomes 6.
			if (activityRow >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
			{
				checked
				{
					sprBusinessActivity_Sheet1.RowCount++;
				}
			}
			foreach (ITR5Json.PARTA_PLJson.NatOfBus44ADJSon item in ITR5.PARTA_PL.NatOfBus44AD)
			{
				// Grows the sheet to fit as items run past its end. Continuing the example, rows 4
				// and 5 are written, then a third item at activityRow 6 sets RowCount to 7.
				if (activityRow >= sprBusinessActivity_Sheet1.RowCount)
				{
					sprBusinessActivity_Sheet1.RowCount = activityRow + 1;
				}
				sprBusinessActivity_Sheet1.Cells[activityRow, 0].Text = item.CodeAD;
				sprBusinessActivity_Sheet1.Cells[activityRow, 1].Text = item.NameOfBusiness;
				sprBusinessActivity_Sheet1.Cells[activityRow, 2].Text = item.Description;
				// Column 3 records the section the code came from, so codes from all three lists
				// can sit in one sheet and still be told apart.
				sprBusinessActivity_Sheet1.Cells[activityRow, 3].Text = "44AD";
				activityRow++;
			}
		}
		// The 44AD figures are assigned to Value with the raw JSON values and a literal column 6,
		// not through Val and Text as elsewhere. Total turnover goes to row 112, below the bank,
		// cash and other-mode rows 109 to 111.
		sprPLAccount_Sheet1.Cells[112, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt;
		sprPLAccount_Sheet1.Cells[109, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank;
		sprPLAccount_Sheet1.Cells[110, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash;
		sprPLAccount_Sheet1.Cells[111, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode;
		// Total 44AD income goes to row 116, after the two rate rows 114 and 115.
		sprPLAccount_Sheet1.Cells[116, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD;
		sprPLAccount_Sheet1.Cells[114, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per;
		sprPLAccount_Sheet1.Cells[115, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per;
		// Same append steps as for 44AD; the start row is taken again, so these codes follow the
		// 44AD ones.
		if (!Information.IsNothing(ITR5.PARTA_PL.NatOfBus44ADA))
		{
			activityRow = checked((short)sprBusinessActivity_Sheet1.NonEmptyRowCount);
			if (activityRow < 0)
			{
				activityRow = 0;
			}
			if (activityRow >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
			{
				checked
				{
					sprBusinessActivity_Sheet1.RowCount++;
				}
			}
			foreach (ITR5Json.PARTA_PLJson.NatOfBus44ADAJSon item in ITR5.PARTA_PL.NatOfBus44ADA)
			{
				if (activityRow >= sprBusinessActivity_Sheet1.RowCount)
				{
					sprBusinessActivity_Sheet1.RowCount = activityRow + 1;
				}
				sprBusinessActivity_Sheet1.Cells[activityRow, 0].Text = item.CodeADA;
				sprBusinessActivity_Sheet1.Cells[activityRow, 1].Text = item.NameOfBusiness;
				sprBusinessActivity_Sheet1.Cells[activityRow, 2].Text = item.Description;
				sprBusinessActivity_Sheet1.Cells[activityRow, 3].Text = "44ADA";
				activityRow++;
			}
		}
		// Unlike the 44AD block, the 44ADA figures go through Val and Text into rows 118 to 122.
		sprPLAccount_Sheet1.Cells[118, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA));
		sprPLAccount_Sheet1.Cells[119, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA));
		sprPLAccount_Sheet1.Cells[120, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA));
		sprPLAccount_Sheet1.Cells[121, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsReceipt));
		sprPLAccount_Sheet1.Cells[122, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA));
		// Same append steps a third time, for 44AE codes.
		if (!Information.IsNothing(ITR5.PARTA_PL.NatOfBus44AE))
		{
			activityRow = checked((short)sprBusinessActivity_Sheet1.NonEmptyRowCount);
			if (activityRow < 0)
			{
				activityRow = 0;
			}
			if (activityRow >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
			{
				checked
				{
					sprBusinessActivity_Sheet1.RowCount++;
				}
			}
			foreach (ITR5Json.PARTA_PLJson.NatOfBus44AEJson item in ITR5.PARTA_PL.NatOfBus44AE)
			{
				if (activityRow >= sprBusinessActivity_Sheet1.RowCount)
				{
					sprBusinessActivity_Sheet1.RowCount = activityRow + 1;
				}
				sprBusinessActivity_Sheet1.Cells[activityRow, 0].Text = item.CodeAE;
				sprBusinessActivity_Sheet1.Cells[activityRow, 1].Text = item.NameOfBusiness;
				sprBusinessActivity_Sheet1.Cells[activityRow, 2].Text = item.Description;
				sprBusinessActivity_Sheet1.Cells[activityRow, 3].Text = "44AE";
				activityRow++;
			}
		}
		// Goods carriage details become dtPL_44AE rows: registration number, owned/leased/hired
		// flag, tonnage, holding period and presumptive income in Col1 to Col5, described by row
		// 123's Tag.
		if (!Information.IsNothing(ITR5.PARTA_PL.GoodsDtlsUs44AE))
		{
			foreach (ITR5Json.PARTA_PLJson.GoodsDtlsUs44AEJson goods in ITR5.PARTA_PL.GoodsDtlsUs44AE)
			{
				DataRow row = dtPL_44AE.NewRow();
				row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				row["AY"] = TPITRMod1.strAY;
				row["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
				row["Col1"] = goods.RegNumberGoodsCarriage;
				row["Col2"] = goods.OwnedLeasedHiredFlag;
				row["Col3"] = goods.TonnageCapacity;
				row["Col4"] = goods.HoldingPeriod;
				row["Col5"] = goods.PresumptiveIncome;
				row["ITRType"] = "ITR-5";
				dtPL_44AE.Rows.Add(row);
			}
			// This value lasts only until the unconditional write to the same cell right after the
			// block.
			sprPLAccount_Sheet1.Cells[123, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44EGoods));
		}
		// Row 123 always ends up holding TotalPrsumptvIncUs44E, with or without goods details, and
		// this replaces the goods total written inside the block above.
		sprPLAccount_Sheet1.Cells[123, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44E));
		// This figure goes to a text box on the form, not to a sheet cell.
		txtSalRemrtnToPartnerFirm.Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.SalRemrtnToPartnerFirm));
		// Rows 125 to 130 take the no-books figures for business, rows 132 to 137 the matching Prf
		// fields, and row 138 the combined total.
		sprPLAccount_Sheet1.Cells[125, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceipt));
		sprPLAccount_Sheet1.Cells[126, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode));
		sprPLAccount_Sheet1.Cells[127, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode));
		sprPLAccount_Sheet1.Cells[128, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfit));
		sprPLAccount_Sheet1.Cells[129, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.Expenses));
		sprPLAccount_Sheet1.Cells[130, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfit));
		sprPLAccount_Sheet1.Cells[132, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf));
		sprPLAccount_Sheet1.Cells[133, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf));
		sprPLAccount_Sheet1.Cells[134, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf));
		sprPLAccount_Sheet1.Cells[135, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf));
		sprPLAccount_Sheet1.Cells[136, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.ExpensesPrf));
		sprPLAccount_Sheet1.Cells[137, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfitPrf));
		sprPLAccount_Sheet1.Cells[138, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession));
		// Rows 140 to 143 take TurnverFrmSpecActivity, GrossProfit, Expenditure and
		// NetIncomeFrmSpecActivity, which are read directly from PARTA_PL.
		sprPLAccount_Sheet1.Cells[140, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.TurnverFrmSpecActivity));
		sprPLAccount_Sheet1.Cells[141, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.GrossProfit));
		sprPLAccount_Sheet1.Cells[142, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.Expenditure));
		sprPLAccount_Sheet1.Cells[143, amountCol].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_PL.NetIncomeFrmSpecActivity));
	}
}
