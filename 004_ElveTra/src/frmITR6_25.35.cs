/*
 * Copies the Ind AS manufacturing account, trading account and profit-and-loss figures from three
 * spreadsheet grids and eight DataTables into the ITR6 object passed in. Most amounts are read
 * from column 5 of a fixed grid row, parsed with Conversion.Val and rounded to a whole long, so
 * blank or non-numeric cells become 0 instead of raising an error. Each detail section of variable
 * length comes from one DataTable. Its rows are turned into a list, and the list is created only
 * when the table has at least one row. Totals are taken from the grid as entered, not recomputed
 * from their parts. The loop counter i is a class member, not a local, and the method leaves it at
 * 0.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Serialization;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
		
		/// <summary>
		/// Replaces ManufacturingAccountIndAS, TradingAccountIndAS and PARTA_PLIndAS on the passed
		/// object with new instances, so anything set on those three sections before the call is
		/// discarded. Other members of ITR6 are not touched. The method only reads the grids and
		/// tables and never writes back to them, so it can be called again after edits and will
		/// rebuild the three sections from the current grid contents.
		/// </summary>
		private void GeneratePARTA_PL_IAS(ref ITR6JSon ITR6)
		{
			// The section is built from a fresh object, so no value from an earlier run survives.
			// Any field this method does not assign keeps the default the JSON type gives it.
			ITR6.ManufacturingAccountIndAS = new ManufacturingAccountIndASJSon();
			ITR6.ManufacturingAccountIndAS.OpeningInventory = new Openinginventory1JSon();
			// This pattern is used for almost every amount. Cells[row, 5] is a row index, then
			// column 5. Conversion.Val reads the leading number of the cell value and gives 0 for
			// an empty cell. It stops at the first character it cannot read, so "1,250" yields 1.
			// Math.Round then rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4, before the
			// cast to long.
			ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value));
			// DirectExpenses comes from row 10, below rows 7 to 9, which feed the next three
			// fields. Rows are picked one by one, so the order of assignment does not follow row
			// order, and rows 6 and 11 are not read at all. If a row moves in the manufacturing
			// sheet, its index must be changed here by hand.
			ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value));
			// TotalFactoryOverheads (row 18) and TotalDebtsManfctrngAcc (row 19) are taken exactly
			// as shown in the grid, not summed from the items above. They agree with their parts
			// only as far as the sheet itself keeps them in step.
			ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value));
			ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value));
			// The closing stock group starts at row 21. Row 20 is not read, so anything placed
			// there has no effect on the output.
			ITR6.ManufacturingAccountIndAS.ClosingStock = new Closingstock1JSon();
			ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value));
			ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value));
			ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value));
			// Cost of goods produced is read as entered in row 24, the last row used from the
			// manufacturing sheet.
			ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd = (long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value));

			// The trading account is read from a second grid. Rows 0 and 1 are not read. Rows 2
			// and 3 come first, then the other-operating-revenue list, then rows 4 onward.
			ITR6.TradingAccountIndAS = new TradingAccountIndASJSon();
			ITR6.TradingAccountIndAS.SaleOfGoods = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[2, 5].Value));
			ITR6.TradingAccountIndAS.SaleOfServices = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[3, 5].Value));
			// The list is built only when the table has rows. With an empty table the property
			// keeps whatever the new TradingAccountIndASJSon gives it, so no empty list is
			// attached.
			if (dtPLIAS_TR_OOR.Rows.Count > 0)
			{
				ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls = new List<TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson>();
				// The inclusive bound Count - 1 makes the loop visit every row once. For example,
				// 3 rows give i = 0, 1, 2. Because i is a class member, any other code reading it
				// during or after this loop sees the value set here.
				int loopTo = dtPLIAS_TR_OOR.Rows.Count - 1;
				for (i = 0; i <= loopTo; i++)
				{
					var OtherOperatingRevenueDtlsIAS = new TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson();
					// Col1 text is copied as is. A DBNull cell becomes "" through ToString, and
					// the same "" in Col2 gives an amount of 0 through Val.
					OtherOperatingRevenueDtlsIAS.OperatingRevenueName = dtPLIAS_TR_OOR.Rows[i]["Col1"].ToString();
					OtherOperatingRevenueDtlsIAS.OperatingRevenueAmt = (long)Math.Round(Conversion.Val(dtPLIAS_TR_OOR.Rows[i]["Col2"].ToString()));
					ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls.Add(OtherOperatingRevenueDtlsIAS);
				}
			}
			// OperatingRevenueTotal is read from row 4 of the grid, not summed from the list
			// above. The list and the total match only if the sheet keeps them consistent.
			ITR6.TradingAccountIndAS.OperatingRevenueTotal = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[4, 5].Value));
			ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[5, 5].Value));
			ITR6.TradingAccountIndAS.GrossRcptFromProfession = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[6, 5].Value));
			// The revenue-side duties and taxes fill rows 8 to 16, with TotExciseCustomsVAT read
			// as entered in row 16. Row 7 is not read.
			ITR6.TradingAccountIndAS.ExciseCustomsVAT = new ExciseCustomsVATJson();
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[8, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[9, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[10, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[11, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[12, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[13, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[14, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[15, 5].Value));
			ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[16, 5].Value));
			ITR6.TradingAccountIndAS.TotRevenueFrmOperations = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[17, 5].Value));
			ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[18, 5].Value));
			ITR6.TradingAccountIndAS.TardingAccTotCred = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[19, 5].Value));
			ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[20, 5].Value));
			ITR6.TradingAccountIndAS.Purchases = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[21, 5].Value));
			// This uses the same out-of-order pattern as the manufacturing sheet. DirectExpenses
			// comes from row 26, and rows 23 to 25 map to the fields below it. Rows 22 and 27 are
			// not read.
			ITR6.TradingAccountIndAS.DirectExpenses = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[26, 5].Value));
			ITR6.TradingAccountIndAS.CarriageInward = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[23, 5].Value));
			ITR6.TradingAccountIndAS.PowerAndFuel = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[24, 5].Value));
			ITR6.TradingAccountIndAS.TotOthDirectExpenses = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[25, 5].Value));
			// The other-direct-expenses list follows the same rules as the revenue list: it is
			// created only when the table has rows, with Col1 as the nature text and Col2 parsed
			// through Val and rounded.
			if (dtPLIAS_TR_ODE.Rows.Count > 0)
			{
				ITR6.TradingAccountIndAS.OtherDirectExpenses = new List<TradingAccountIndASJSon.OtherDirectExpensesJson>();
				int loopTo1 = dtPLIAS_TR_ODE.Rows.Count - 1;
				for (i = 0; i <= loopTo1; i++)
				{
					var OtherDirectExpensesJson = new TradingAccountIndASJSon.OtherDirectExpensesJson();
					OtherDirectExpensesJson.NatureOfDirectExpense = dtPLIAS_TR_ODE.Rows[i]["Col1"].ToString();
					OtherDirectExpensesJson.Amount = (long)Math.Round(Conversion.Val(dtPLIAS_TR_ODE.Rows[i]["Col2"].ToString()));
					ITR6.TradingAccountIndAS.OtherDirectExpenses.Add(OtherDirectExpensesJson);
				}
			}
			// DutyTaxPay gets its own ExciseCustomsVATWithCustomJson. This type differs from the
			// one used for the revenue side: it adds custom, countervailing and special additional
			// duty ahead of the shared tax fields. It fills rows 28 to 39 in order.
			ITR6.TradingAccountIndAS.DutyTaxPay = new Dutytaxpay1JSon();
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT = new ExciseCustomsVATWithCustomJson();
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[28, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[29, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[30, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[31, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[32, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[33, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[34, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[35, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[36, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[37, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[38, 5].Value));
			ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[39, 5].Value));
			// Rows 40 to 43 complete the trading account. Gross profit is taken as entered, not
			// derived from the credit and debit rows above.
			ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[40, 5].Value));
			ITR6.TradingAccountIndAS.GrossProfitFrmBusProf = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[41, 5].Value));
			ITR6.TradingAccountIndAS.IntradayTradingTurnOver = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[42, 5].Value));
			ITR6.TradingAccountIndAS.IntradayTradingIncome = (long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[43, 5].Value));
			
			// The profit-and-loss section is read from a third grid, starting at row 0. Row 1 is
			// not read.
			ITR6.PARTA_PLIndAS = new PARTA_PLIndASJSon();
			ITR6.PARTA_PLIndAS.CreditsToPL = new Creditstopl1JSon();
			ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[0, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome = new Othincome1JSon();
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[2, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[3, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[4, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[5, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[6, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[7, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[8, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[9, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[10, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[11, 5].Value));
			// The additional other-income list is filled between ProfitOnAgriIncome and
			// MiscOthIncome, but it is independent of both. MiscOthIncome and TotOthIncome come
			// from rows 12 and 13, not from the list.
			if (dtPLIAS_AOI.Rows.Count > 0)
			{
				ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls = new List<Othincome1JSon.OtherIncDtlsJson>();
				int loopTo2 = dtPLIAS_AOI.Rows.Count - 1;
				for (i = 0; i <= loopTo2; i++)
				{
					var OtherIncDtlsJson = new Othincome1JSon.OtherIncDtlsJson();
					OtherIncDtlsJson.OthersDesc = dtPLIAS_AOI.Rows[i]["Col1"].ToString();
					OtherIncDtlsJson.OthersAmount = (long)Math.Round(Conversion.Val(dtPLIAS_AOI.Rows[i]["Col2"].ToString()));
					ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls.Add(OtherIncDtlsJson);
				}
			}
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[12, 5].Value));
			ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value));
			// TotCreditsToPL is read from row 14 as entered, not added up from gross profit and
			// other income.
			ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[14, 5].Value));
			// The debits start at row 15. Rows that open a group, such as 21, 35, 47, 51, 55, 70
			// and 90, are not read; at those points the code creates the matching sub-object
			// instead.
			ITR6.PARTA_PLIndAS.DebitsToPL = new Debitstopl1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt = new Debitplacnt1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[15, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[16, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[17, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[18, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[19, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[20, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp = new Employeecomp1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[22, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[23, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[24, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[25, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[26, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[27, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[28, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[29, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[30, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[31, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[32, 5].Value));
			// This check uses the cell's displayed Text, not its Value, and compares ordinally and
			// case-sensitively. "Yes" gives "Y" and "No" gives "N". Any other text, including
			// "yes" or a blank cell, leaves AnyCompPaidToNonRes unset.
			if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "Yes", false) == 0)
			{
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
			}
			else if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "No", false) == 0)
			{
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
			}
			// The amount is read whatever the flag above says, so a value in row 34 is still sent
			// when row 33 reads No.
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[34, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances = new Insurances1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[36, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[37, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[38, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[39, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[40, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[41, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[42, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[43, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[44, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[45, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[46, 5].Value));
			// The commission, royalty and professional-consultancy groups each take
			// NonResOtherCompany, Others and Total from three consecutive rows. The Total is read
			// from the grid, not summed.
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new Commissionexpdrdtls1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[48, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[49, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[50, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls = new Royalitydtls1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[52, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[53, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[54, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new Professionalconstdtls1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[56, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[57, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[58, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[59, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[60, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[61, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[62, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[63, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[64, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[65, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[66, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[67, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[68, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[69, 5].Value));
			// RatesTaxesPays uses ExciseCustomsVATWithCess, which places Cess at row 74 between
			// VAT and the goods-and-services taxes. This group uses ten rows, 71 to 80.
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new Ratestaxespays1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new ExciseCustomsVATWithCess();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[71, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[72, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[73, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[74, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[75, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[76, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[77, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[78, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[79, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[80, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[81, 5].Value));
			// The other-expenses list is independent of OtherExpenses, which is read afterward
			// from row 82 as a single grid value.
			if (dtPLIAS_OthEx.Rows.Count > 0)
			{
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new List<Debitplacnt1JSon.OtherExpensesDtlsJson>();
				int loopTo3 = dtPLIAS_OthEx.Rows.Count - 1;
				for (i = 0; i <= loopTo3; i++)
				{
					var OtherExpensesDtlsJson = new Debitplacnt1JSon.OtherExpensesDtlsJson();
					OtherExpensesDtlsJson.ExpenseNature = dtPLIAS_OthEx.Rows[i]["Col1"].ToString();
					OtherExpensesDtlsJson.Amount = (long)Math.Round(Conversion.Val(dtPLIAS_OthEx.Rows[i]["Col2"].ToString()));
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(OtherExpensesDtlsJson);
				}
			}
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[82, 5].Value));
			// BadDebtDtls is always created, even when both bad-debt tables are empty. Its totals
			// from rows 83 to 86 are therefore always set, while its lists may stay unset.
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls = new Baddebtdtls1JSon();
			if (dtPLIAS_BadD.Rows.Count > 0)
			{
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new List<Baddebtdtls1JSon.BadDebtAmtDtlsJson>();
				int loopTo4 = dtPLIAS_BadD.Rows.Count - 1;
				for (i = 0; i <= loopTo4; i++)
				{
					var BadDebtAmtDtlsJson = new Baddebtdtls1JSon.BadDebtAmtDtlsJson();
					// Strings.UCase upper-cases the PAN text, so lower-case entries are sent in
					// capitals. Surrounding spaces are not removed.
					BadDebtAmtDtlsJson.PAN = Strings.UCase(dtPLIAS_BadD.Rows[i]["Col1"].ToString());
					BadDebtAmtDtlsJson.Amount = (long)Math.Round(Conversion.Val(dtPLIAS_BadD.Rows[i]["Col2"].ToString()));
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(BadDebtAmtDtlsJson);
				}
			}
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[83, 5].Value));
			// This table holds records without a PAN. Each row uses ten columns, Col1 to Col10:
			// name, the address parts, state, country, postal code and amount.
			if (dtPLIAS_OthBadD.Rows.Count > 0)
			{
				ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new List<Baddebtdtls1JSon.OthersPANNotAvlblDtlJson>();
				int loopTo5 = dtPLIAS_OthBadD.Rows.Count - 1;
				for (i = 0; i <= loopTo5; i++)
				{
					var OthersPANNotAvlblDtlJson = new Baddebtdtls1JSon.OthersPANNotAvlblDtlJson();
					OthersPANNotAvlblDtlJson.Name = dtPLIAS_OthBadD.Rows[i]["Col1"].ToString();
					OthersPANNotAvlblDtlJson.FlatDoorBlockNumber = dtPLIAS_OthBadD.Rows[i]["Col2"].ToString();
					// Building name and street are set only when the cell text is non-empty. Blank
					// cells leave these properties unset instead of holding "".
					if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
					{
						OthersPANNotAvlblDtlJson.PremisesBuildingName = dtPLIAS_OthBadD.Rows[i]["Col3"].ToString();
					}
					if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
					{
						OthersPANNotAvlblDtlJson.RoadStreetPostOffice = dtPLIAS_OthBadD.Rows[i]["Col4"].ToString();
					}
					OthersPANNotAvlblDtlJson.AreaLocality = dtPLIAS_OthBadD.Rows[i]["Col5"].ToString();
					OthersPANNotAvlblDtlJson.TownCityDistrict = dtPLIAS_OthBadD.Rows[i]["Col6"].ToString();
					// The state text is passed to TPITRMod1.EncodeState, and whatever that returns
					// is stored as StateCode.
					OthersPANNotAvlblDtlJson.StateCode = TPITRMod1.EncodeState(dtPLIAS_OthBadD.Rows[i]["Col7"].ToString());
					// Col8 is split on hyphens, and only the second piece is kept as the country
					// code. For example, "Abc-12" gives "12", and "A-B-12" gives "B". Text without
					// a hyphen falls back to the fixed code "91".
					if (dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
					{
						OthersPANNotAvlblDtlJson.CountryCode = dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
					}
					else
					{
						OthersPANNotAvlblDtlJson.CountryCode = "91";
					}
					// This is an exact, case-sensitive match on "FOREIGN". In that case the same
					// text goes to ZipCode and PinCode stays unset. Any other value goes to
					// Conversions.ToLong for PinCode. That call throws on empty or non-numeric
					// text, which ends the method, unlike the Val-based amounts that turn such
					// text into 0.
					if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
					{
						OthersPANNotAvlblDtlJson.ZipCode = dtPLIAS_OthBadD.Rows[i]["Col9"].ToString();
					}
					else
					{
						OthersPANNotAvlblDtlJson.PinCode = Conversions.ToLong(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString());
					}
					// The amount in Col10 uses the usual Val-and-round path, so an unreadable
					// amount becomes 0 rather than an error.
					OthersPANNotAvlblDtlJson.Amount = (long)Math.Round(Conversion.Val(dtPLIAS_OthBadD.Rows[i]["Col10"].ToString()));
					ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(OthersPANNotAvlblDtlJson);
				}
			}
			// The no-PAN total (row 84), the small-amount figure (row 85) and the overall BadDebt
			// (row 86) are all taken from the grid and are not derived from the lists above.
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[84, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[85, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[86, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[87, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[88, 5].Value));
			// PBIDTA is read as entered from row 89. Row 90 opens the interest group and is not
			// read. The interest, depreciation and PBT rows follow, from 91 to 95.
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[89, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new Interestexpdrtdtls1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[91, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[92, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[93, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[94, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[95, 5].Value));
			// Tax provisions and carried-forward balances fill rows 96 to 100. Row 101 opens the
			// appropriations group and is not read.
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr = new Taxprovappr1JSon();
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[96, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[97, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[98, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[99, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[100, 5].Value));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations = new Appropriations1JSon();
			// The appropriation amounts are converted differently from the rest. The double from
			// Val is first turned into text with Conversions.ToString, then parsed by
			// Conversions.ToLong, instead of going through the Math.Round cast. Keep this path in
			// mind when changing how these six fields are read.
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[102, 5].Value)));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[103, 5].Value)));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[104, 5].Value)));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[105, 5].Value)));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[106, 5].Value)));
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[107, 5].Value)));
			// PartnerAccBalTrf returns to the normal Val-and-round path, reading row 108.
			ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[108, 5].Value));
			// Other comprehensive income fills rows 110 to 126. Rows 109 and 118 open its two
			// groups and are not read.
			ITR6.PARTA_PLIndAS.OtherComprnsvInc = new OtherComprnsvIncJSon();
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL = new ItemsNotReclsfdPnLJSon();
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[110, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[111, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[112, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[113, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[114, 5].Value));
			// The columns here are named "col1" and "col2" in lower case. DataTable name lookup
			// falls back to a case-insensitive match, so these find columns named "Col1" and
			// "Col2" as long as no two columns differ only by case.
			if (dtPLIAS_ItemsNotRecls.Rows.Count > 0)
			{
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls = new List<ItemsNotReclsfdPnLJSon.OtherIncDtlsJson>();
				int loopTo6 = dtPLIAS_ItemsNotRecls.Rows.Count - 1;
				for (i = 0; i <= loopTo6; i++)
				{
					var OtherIncDtlsJson1 = new ItemsNotReclsfdPnLJSon.OtherIncDtlsJson();
					OtherIncDtlsJson1.OthersDesc = dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
					OtherIncDtlsJson1.OthersAmount = (long)Math.Round(Conversion.Val(dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString()));
					ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls.Add(OtherIncDtlsJson1);
				}
			}
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[115, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[116, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[117, 5].Value));
			// The reclassified items use rows 119 to 125 and a list of a different type. Its
			// description and amount are called NatureOfIncome and Amount, rather than OthersDesc
			// and OthersAmount.
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL = new ItemsReclsfdPnLJSon();
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[119, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[120, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[121, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[122, 5].Value));
			if (dtPLIAS_ItemsRecls.Rows.Count > 0)
			{
				ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls = new List<ItemsReclsfdPnLJSon.OtherIncDtlsJson>();
				int loopTo7 = dtPLIAS_ItemsRecls.Rows.Count - 1;
				for (i = 0; i <= loopTo7; i++)
				{
					var OtherIncDtlsJson2 = new ItemsReclsfdPnLJSon.OtherIncDtlsJson();
					OtherIncDtlsJson2.NatureOfIncome = dtPLIAS_ItemsRecls.Rows[i]["Col1"].ToString();
					OtherIncDtlsJson2.Amount = (long)Math.Round(Conversion.Val(dtPLIAS_ItemsRecls.Rows[i]["Col2"].ToString()));
					ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls.Add(OtherIncDtlsJson2);
				}
			}
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[123, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[124, 5].Value));
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[125, 5].Value));
			// TotalComprIncome in row 126 is the last grid value read, and it is taken as entered.
			ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome = (long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[126, 5].Value));
			// The shared counter is reset to 0 after the last loop. Code that reads i after this
			// call sees 0, however many rows were processed.
			i = 0;
		}

		
	}
}
