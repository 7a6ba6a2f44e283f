/*
 * Fills three sections of an ITR6 JSON object: the manufacturing account, the trading account, and
 * the profit-and-loss account with other comprehensive income. The data comes from three
 * spreadsheet sheets and several DataTables held by the form. Each fixed figure is read from
 * column 5 of a hard-coded row of sprManu_Ac_Ind_Sheet1, spr_Trading_Ind_Sheet1 or
 * sprIndPL_Sheet1, turned into a whole number and stored. Totals are copied as the sheet shows
 * them and are never summed here. Variable-length detail lists come from the dtPLIAS_* tables, one
 * list item per table row, placed between the fixed figures. Every loop uses the form's shared
 * counter i, which is set back to zero at the end.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

namespace ElveTra
{
	public partial class frmITR6U_25
	{
		/// <summary>
		/// Creates ManufacturingAccountIndAS, TradingAccountIndAS and PARTA_PLIndAS afresh on the
		/// passed object, so anything those three properties held before is replaced. The sheets
		/// must already show their computed figures, because totals such as OpngInvntryTotal,
		/// TotOthIncome or TotCreditsToPL are copied from their cells rather than worked out from
		/// the parts. Any change to a sheet's row layout means changing the matching row indexes
		/// below, since nothing here looks rows up by label.
		/// </summary>
		private void GeneratePARTA_PL_IAS(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// In a checked context, each (long) cast of a double outside the long range throws
			// OverflowException instead of producing an unspecified number; a cell holding 1E+20
			// would do this. The exception leaves ITR6 holding whichever sections were assigned
			// before it.
			checked
			{
				// Nearly every numeric field follows one pattern. Conversion.Val reads the leading
				// number of the cell value as a double and gives 0 when no number starts the text.
				// It stops at the first character it cannot read, so "1,250" gives 1. Math.Round
				// then rounds to the nearest whole number with ties going to the even neighbour,
				// so 10.5 becomes 10 and 11.5 becomes 12.
				ITR6.ManufacturingAccountIndAS = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ManufacturingAccountIndASJSon();
				ITR6.ManufacturingAccountIndAS.OpeningInventory = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Openinginventory1JSon();
				// Opening inventory is taken from rows 1 to 5 and 7 to 19 of column 5; row 6 of
				// this sheet is not read by this method.
				ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value));
				// OpngInvntryTotal is copied from row 3 as displayed, not computed from rows 1 and
				// 2, so a stale sheet total passes straight into the JSON.
				ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value));
				// DirectExpenses is read from row 10, which sits below the three parts read from
				// rows 7, 8 and 9, so the stored figure is whatever row 10 shows. Row 11 is
				// skipped before the indirect items begin at row 12.
				ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value));
				// TotalFactoryOverheads comes from row 18 as shown, not from adding rows 12 to 17;
				// the same holds for TotalDebtsManfctrngAcc at row 19.
				ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value));
				ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value));
				// Closing stock and cost of goods produced use rows 21 to 24; row 20 is not read.
				ITR6.ManufacturingAccountIndAS.ClosingStock = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Closingstock1JSon();
				ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value));
				ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value));
				ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value));
				ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd = 
					(long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value));
				ITR6.TradingAccountIndAS = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon();
				// The trading account reads spr_Trading_Ind_Sheet1 from row 2 onward; rows 0 and 1
				// of that sheet are not used here.
				ITR6.TradingAccountIndAS.SaleOfGoods = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[2, 5].Value));
				ITR6.TradingAccountIndAS.SaleOfServices = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[3, 5].Value));
				// The OtherOperatingRevenueDtls list is created only when the table has at least
				// one row. With an empty table the property is not assigned here and keeps
				// whatever the new TradingAccountIndASJSon starts with.
				if (dtPLIAS_TR_OOR.Rows.Count > 0)
				{
					ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson>();
					// lastRow is the index of the final row, so with 3 rows the loop runs for i =
					// 0, 1 and 2. i is the form's shared field, not a local, so any other code
					// reading it sees the changing value.
					int lastRow = dtPLIAS_TR_OOR.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson otherOperatingRevenueDtlsJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson();
						// Col1 is copied as text. Col2 goes through ToString and Val, so a DBNull
						// or empty cell turns into an amount of 0 rather than an error.
						otherOperatingRevenueDtlsJson.OperatingRevenueName = 
							dtPLIAS_TR_OOR.Rows[i]["Col1"].ToString();
						otherOperatingRevenueDtlsJson.OperatingRevenueAmt = 
							(long)Math.Round(Conversion.Val(dtPLIAS_TR_OOR.Rows[i]["Col2"].ToString()));
						// Items are appended in the table's row order, one list entry per DataRow.
						ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls.Add(otherOperatingRevenueDtlsJson);
						i++;
					}
				}
				// OperatingRevenueTotal is read from row 4 as shown, not summed from the list
				// items just added.
				ITR6.TradingAccountIndAS.OperatingRevenueTotal = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[4, 5].Value));
				// Rows 5 and 6 give the sales total and professional receipts; row 7 is skipped
				// before the duty block.
				ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[5, 5].Value));
				ITR6.TradingAccountIndAS.GrossRcptFromProfession = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[6, 5].Value));
				// The duties in this block come from rows 8 to 16, and TotExciseCustomsVAT at row
				// 16 is copied rather than added up.
				ITR6.TradingAccountIndAS.ExciseCustomsVAT = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ExciseCustomsVATJson();
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[8, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[9, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[10, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[11, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[12, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[13, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[14, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[15, 5].Value));
				ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[16, 5].Value));
				// Rows 17 to 21 give revenue from operations, closing and opening stock of
				// finished goods, the credit total and purchases, each taken directly from its
				// cell.
				ITR6.TradingAccountIndAS.TotRevenueFrmOperations = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[17, 5].Value));
				ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[18, 5].Value));
				ITR6.TradingAccountIndAS.TardingAccTotCred = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[19, 5].Value));
				ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[20, 5].Value));
				ITR6.TradingAccountIndAS.Purchases = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[21, 5].Value));
				// As in the manufacturing sheet, DirectExpenses is read from row 26, below the
				// parts at rows 23, 24 and 25; row 22 is not read.
				ITR6.TradingAccountIndAS.DirectExpenses = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[26, 5].Value));
				ITR6.TradingAccountIndAS.CarriageInward = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[23, 5].Value));
				ITR6.TradingAccountIndAS.PowerAndFuel = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[24, 5].Value));
				ITR6.TradingAccountIndAS.TotOthDirectExpenses = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[25, 5].Value));
				// OtherDirectExpenses follows the same rule as the revenue list: it is built only
				// from a non-empty table, with Col1 as the nature text and Col2 as the amount.
				if (dtPLIAS_TR_ODE.Rows.Count > 0)
				{
					ITR6.TradingAccountIndAS.OtherDirectExpenses =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson>();
					int lastRow = dtPLIAS_TR_ODE.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson otherDirectExpensesJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.TradingAccountIndASJSon.OtherDirectExpensesJson();
						otherDirectExpensesJson.NatureOfDirectExpense = 
							dtPLIAS_TR_ODE.Rows[i]["Col1"].ToString();
						otherDirectExpensesJson.Amount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_TR_ODE.Rows[i]["Col2"].ToString()));
						ITR6.TradingAccountIndAS.OtherDirectExpenses.Add(otherDirectExpensesJson);
						i++;
					}
				}
				// DutyTaxPay uses a second duty type that adds CustomDuty, CounterVailDuty and
				// SplAddDuty, read from rows 28 to 39; row 27 is not read.
				ITR6.TradingAccountIndAS.DutyTaxPay = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Dutytaxpay1JSon();
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ExciseCustomsVATWithCustomJson();
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[28, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[29, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[30, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[31, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[32, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[33, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[34, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[35, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[36, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[37, 5].Value));
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[38, 5].Value));
				// The duty total at row 39 is copied, not derived from rows 28 to 38.
				ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[39, 5].Value));
				// Rows 40 to 43 close the trading account; GoodsCostPrdcdFrmMA is read from this
				// sheet and not taken from CostOfGoodsPrdcd set earlier in this method.
				ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[40, 5].Value));
				ITR6.TradingAccountIndAS.GrossProfitFrmBusProf = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[41, 5].Value));
				ITR6.TradingAccountIndAS.IntradayTradingTurnOver = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[42, 5].Value));
				ITR6.TradingAccountIndAS.IntradayTradingIncome = 
					(long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[43, 5].Value));
				// The profit-and-loss section reads sprIndPL_Sheet1, where the first value sits at
				// row 0 and row 1 is skipped before other income starts at row 2.
				ITR6.PARTA_PLIndAS = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.PARTA_PLIndASJSon();
				ITR6.PARTA_PLIndAS.CreditsToPL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Creditstopl1JSon();
				// Gross profit is read from the P&L sheet's own row 0 and not copied from the
				// trading account's GrossProfitFrmBusProf set above.
				ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[0, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Othincome1JSon();
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[2, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[3, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[4, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[5, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[6, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[7, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[8, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[9, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[10, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[11, 5].Value));
				// The OtherIncDtls list is built only when dtPLIAS_AOI has rows, pairing the Col1
				// description with the Col2 amount.
				if (dtPLIAS_AOI.Rows.Count > 0)
				{
					ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson>();
					int lastRow = dtPLIAS_AOI.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson otherIncDtlsJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Othincome1JSon.OtherIncDtlsJson();
						otherIncDtlsJson.OthersDesc = 
							dtPLIAS_AOI.Rows[i]["Col1"].ToString();
						otherIncDtlsJson.OthersAmount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_AOI.Rows[i]["Col2"].ToString()));
						ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls.Add(otherIncDtlsJson);
						i++;
					}
				}
				// MiscOthIncome comes from row 12, and the totals at rows 13 and 14 are copied as
				// shown, not summed from rows 2 to 12 or from the list.
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[12, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value));
				ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[14, 5].Value));
				// Debits start at row 15; row 21 is skipped before the employee compensation rows
				// 22 to 32.
				ITR6.PARTA_PLIndAS.DebitsToPL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Debitstopl1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Debitplacnt1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[15, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[16, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[17, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[18, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[19, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[20, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Employeecomp1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[22, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[23, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[24, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[25, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[26, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[27, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[28, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[29, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[30, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[31, 5].Value));
				// TotEmployeeComp at row 32 is copied, not computed from rows 22 to 31.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[32, 5].Value));
				// AnyCompPaidToNonRes is chosen from the cell's displayed Text, not its Value,
				// using a case-sensitive binary comparison. Exactly "Yes" gives "Y" and exactly
				// "No" gives "N". Anything else, such as "yes" or a blank cell, leaves the
				// property unassigned here.
				if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "Yes", false) == 0)
				{
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
				}
				else if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "No", false) == 0)
				{
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
				}
				// The amount paid to non-residents is read from row 34 whatever the Yes/No cell
				// says, so a blank or unmatched answer can still come with an amount.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[34, 5].Value));
				// Insurances use rows 36 to 40, with row 35 skipped; the total at row 40 is
				// copied.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Insurances1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[36, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[37, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[38, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[39, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[40, 5].Value));
				// Rows 41 to 46 are single expense figures, each read straight from its row.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[41, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[42, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[43, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[44, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[45, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[46, 5].Value));
				// Commission, royalty and professional fees each use three consecutive rows after
				// one skipped row: 48 to 50, 52 to 54 and 56 to 58. Each group's Total is copied
				// from its third row.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Commissionexpdrdtls1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[48, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[49, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[50, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Royalitydtls1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[52, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[53, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[54, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Professionalconstdtls1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[56, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[57, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[58, 5].Value));
				// Rows 59 to 69 are single expense figures, one per row, with no gaps.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[59, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[60, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[61, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[62, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[63, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[64, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[65, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[66, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[67, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[68, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[69, 5].Value));
				// Rates and taxes use rows 71 to 80, with row 70 skipped. This duty type carries
				// Cess and lacks the custom duties of DutyTaxPay.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Ratestaxespays1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ExciseCustomsVATWithCess();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[71, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[72, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[73, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[74, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[75, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[76, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[77, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[78, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[79, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[80, 5].Value));
				// AuditFee at row 81 is the last fixed figure before the other-expenses list.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[81, 5].Value));
				// The OtherExpensesDtls list is built only when dtPLIAS_OthEx has rows; Col1 gives
				// ExpenseNature and Col2 the amount.
				if (dtPLIAS_OthEx.Rows.Count > 0)
				{
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson>();
					int lastRow = dtPLIAS_OthEx.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson otherExpensesDtlsJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Debitplacnt1JSon.OtherExpensesDtlsJson();
						otherExpensesDtlsJson.ExpenseNature = 
							dtPLIAS_OthEx.Rows[i]["Col1"].ToString();
						otherExpensesDtlsJson.Amount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_OthEx.Rows[i]["Col2"].ToString()));
						ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(otherExpensesDtlsJson);
						i++;
					}
				}
				// OtherExpenses is read from row 82, independent of the list items just added.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[82, 5].Value));
				// BadDebtDtls is created before either table is checked, so it exists even when
				// both bad-debt tables are empty.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon();
				if (dtPLIAS_BadD.Rows.Count > 0)
				{
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson>();
					int lastRow = dtPLIAS_BadD.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson badDebtAmtDtlsJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.BadDebtAmtDtlsJson();
						// The PAN text is upper-cased with Strings.UCase before storing, so
						// "abcde" is stored as "ABCDE"; no other check is made on it here.
						badDebtAmtDtlsJson.PAN = 
							Strings.UCase(dtPLIAS_BadD.Rows[i]["Col1"].ToString());
						badDebtAmtDtlsJson.Amount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_BadD.Rows[i]["Col2"].ToString()));
						ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(badDebtAmtDtlsJson);
						i++;
					}
				}
				// Row 83 supplies the total for the PAN-wise bad debts, copied rather than summed
				// from the list.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[83, 5].Value));
				// dtPLIAS_OthBadD rows carry a name, an address split over Col2 to Col9, and the
				// amount in Col10.
				if (dtPLIAS_OthBadD.Rows.Count > 0)
				{
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson>();
					int lastRow = dtPLIAS_OthBadD.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson othersPANNotAvlblDtlJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Baddebtdtls1JSon.OthersPANNotAvlblDtlJson();
						othersPANNotAvlblDtlJson.Name = 
							dtPLIAS_OthBadD.Rows[i]["Col1"].ToString();
						othersPANNotAvlblDtlJson.FlatDoorBlockNumber = 
							dtPLIAS_OthBadD.Rows[i]["Col2"].ToString();
						// The premises and road lines are assigned only when their text is
						// non-empty, so blank cells leave those properties unassigned instead of
						// holding an empty string. Flat, area and town are copied even when empty.
						if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
						{
							othersPANNotAvlblDtlJson.PremisesBuildingName = 
								dtPLIAS_OthBadD.Rows[i]["Col3"].ToString();
						}
						if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
						{
							othersPANNotAvlblDtlJson.RoadStreetPostOffice = 
								dtPLIAS_OthBadD.Rows[i]["Col4"].ToString();
						}
						othersPANNotAvlblDtlJson.AreaLocality = 
							dtPLIAS_OthBadD.Rows[i]["Col5"].ToString();
						othersPANNotAvlblDtlJson.TownCityDistrict = 
							dtPLIAS_OthBadD.Rows[i]["Col6"].ToString();
						// The state text in Col7 is passed through TPITRMod1.EncodeState, and its
						// result is stored as StateCode.
						othersPANNotAvlblDtlJson.StateCode = 
							TPITRMod1.EncodeState(dtPLIAS_OthBadD.Rows[i]["Col7"].ToString());
						// When Col8 contains a dash, only the piece after the first dash is kept,
						// so "AB-12" gives "12" and "A-B-C" gives "B". Text without a dash,
						// including an empty cell, falls back to "91".
						if (dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
						{
							othersPANNotAvlblDtlJson.CountryCode = 
								dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Split(new char[1] { '-' })[1];
						}
						else
						{
							othersPANNotAvlblDtlJson.CountryCode = "91";
						}
						// Only the exact, case-sensitive text "FOREIGN" sets ZipCode, and ZipCode
						// then holds that word itself. Any other Col9 goes to PinCode through
						// Conversions.ToLong, which throws InvalidCastException on text that is
						// not a number, an empty cell included. That exception ends the method
						// with this row not added.
						if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
						{
							othersPANNotAvlblDtlJson.ZipCode = 
								dtPLIAS_OthBadD.Rows[i]["Col9"].ToString();
						}
						else
						{
							othersPANNotAvlblDtlJson.PinCode = 
								Conversions.ToLong(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString());
						}
						// Col10 uses Val like the other amounts, so a blank amount becomes 0.
						othersPANNotAvlblDtlJson.Amount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_OthBadD.Rows[i]["Col10"].ToString()));
						ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(othersPANNotAvlblDtlJson);
						i++;
					}
				}
				// Rows 84, 85 and 86 give the no-PAN total, the small-amount figure and the
				// overall bad debt, all copied as shown.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[84, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[85, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[86, 5].Value));
				// Rows 87 to 89 give the provisions and PBIDTA; row 90 is skipped before the
				// interest rows 91 to 93.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[87, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[88, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[89, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Interestexpdrtdtls1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[91, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[92, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[93, 5].Value));
				// Depreciation and profit before tax come from rows 94 and 95; PBT is copied, not
				// derived from PBIDTA minus interest and depreciation.
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[94, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[95, 5].Value));
				// Tax provisions and the balance available use rows 96 to 100; row 101 is skipped
				// before the appropriations at rows 102 to 107.
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Taxprovappr1JSon();
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[96, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[97, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[98, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[99, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[100, 5].Value));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.Appropriations1JSon();
				// The six appropriation amounts take a different path. Val's double is turned into
				// a string and parsed back by Conversions.ToLong, instead of going through
				// Math.Round and the checked cast.
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = 
					Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[102, 5].Value)));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = 
					Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[103, 5].Value)));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = 
					Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[104, 5].Value)));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = 
					Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[105, 5].Value)));
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = 
					Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[106, 5].Value)));
				// TotAppropriations at row 107 is copied, not added up from rows 102 to 106.
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = 
					Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[107, 5].Value)));
				// PartnerAccBalTrf returns to the usual Math.Round pattern with row 108.
				ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[108, 5].Value));
				// Other comprehensive income is split into two groups. Items not reclassified use
				// rows 110 to 117, and items reclassified use rows 119 to 125. Rows 109 and 118
				// are not read.
				ITR6.PARTA_PLIndAS.OtherComprnsvInc = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.OtherComprnsvIncJSon();
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsNotReclsfdPnLJSon();
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[110, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[111, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[112, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[113, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[114, 5].Value));
				// This table is read through the lower-case names "col1" and "col2". DataRow
				// lookup by column name falls back to a case-insensitive match, so these also
				// reach columns named Col1 and Col2 unless the table holds two names differing
				// only in case.
				if (dtPLIAS_ItemsNotRecls.Rows.Count > 0)
				{
					ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson>();
					int lastRow = dtPLIAS_ItemsNotRecls.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson notReclassifiedIncomeJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsNotReclsfdPnLJSon.OtherIncDtlsJson();
						notReclassifiedIncomeJson.OthersDesc = 
							dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
						notReclassifiedIncomeJson.OthersAmount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString()));
						ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls.Add(notReclassifiedIncomeJson);
						i++;
					}
				}
				// Rows 115 to 117 give the others total, the income tax and the group total, each
				// copied rather than computed.
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[115, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[116, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[117, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsReclsfdPnLJSon();
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[119, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[120, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[121, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[122, 5].Value));
				// The reclassified list uses NatureOfIncome and Amount instead of the description
				// fields of the group above, and is built only when dtPLIAS_ItemsRecls has rows.
				if (dtPLIAS_ItemsRecls.Rows.Count > 0)
				{
					ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls =
						new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson>();
					int lastRow = dtPLIAS_ItemsRecls.Rows.Count - 1;
					i = 0;
					while (i <= lastRow)
					{
						BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson reclassifiedIncomeJson =
							new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson();
						reclassifiedIncomeJson.NatureOfIncome = 
							dtPLIAS_ItemsRecls.Rows[i]["Col1"].ToString();
						reclassifiedIncomeJson.Amount = 
							(long)Math.Round(Conversion.Val(dtPLIAS_ItemsRecls.Rows[i]["Col2"].ToString()));
						ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls.Add(reclassifiedIncomeJson);
						i++;
					}
				}
				// Rows 123 to 125 give this group's others total, its income tax and its total,
				// copied as shown.
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[123, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[124, 5].Value));
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[125, 5].Value));
				// TotalComprIncome is taken from row 126 and not computed from the two group
				// totals.
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome = 
					(long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[126, 5].Value));
				// Sets the shared counter back to 0, so after a normal return i is 0 whether or
				// not any loop ran.
				i = 0;
			}
		}
	}
}
