/*
 * Copies the profit-and-loss part of an ITR6 return from the form's grids, detail tables and one
 * text box into the JSON object model passed in by the caller. GeneratePARTA_PL reads fixed rows
 * of column 6 in the manufacturing, trading and P&L sheets and turns each cell into a whole
 * number. It then builds three nested objects in that order: ManufacturingAccount, TradingAccount
 * and PARTA_PL. Variable-length detail lists come from DataTables with Col1, Col2 and further
 * columns, and each list is created only when its table has rows. Grid totals are copied from
 * their own cells rather than summed. The 44AE goods-carriage totals are the one place that
 * accumulates across rows, and the result depends on the grids and tables already holding the
 * user's entries when the method runs.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24:System.Windows.Forms.Form
    {
	 /// <summary>
	 /// Replaces ITR6.ManufacturingAccount, ITR6.TradingAccount and ITR6.PARTA_PL with freshly
	 /// created objects, so anything those properties held before the call is discarded rather than
	 /// merged. Nothing is returned; every result lands in ITR6's properties. Because each amount
	 /// comes straight from a cell or table column, the output's totals agree with its detail lines
	 /// only if the sheet's own total cells agree with the values above them.
	 /// </summary>
	 private void GeneratePARTA_PL(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
          
            // The manufacturing section reads sprManuAc_Sheet1 column 6: opening stock, purchases,
            // wages, expenses and factory overheads from rows 1 to 19, and closing stock plus cost
            // of goods produced from rows 21 to 24; rows 0, 6, 11 and 20 are not read.
            ITR6.ManufacturingAccount = new BriteRex.API21.ITR6_24MainJson.ITRJSon.ManufacturingAccountJSon();
            ITR6.ManufacturingAccount.OpeningInventory = new BriteRex.API21.ITR6_24MainJson.ITRJSon.OpeningInventoryJSon();
            // Every amount uses the same conversion: Conversion.Val reads the leading number of
            // the cell's text and ignores spaces, giving 0 for a blank or non-numeric cell.
            // Math.Round then rounds half to even and the checked cast throws OverflowException
            // outside the long range. For example "1234.5" becomes 1234, "1235.5" becomes 1236 and
            // "abc" becomes 0.
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.Purchases = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.DirectWages = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value)));
            // DirectExpenses takes row 10, after rows 7 to 9 that feed the three expense fields
            // below it, so any change to the sheet's row layout has to be mirrored index by index
            // in these lines.
            ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.CarriageInward = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.IndirectWages = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value)));
            ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value)));
            // The closing-stock object is created separately from OpeningInventory, and its three
            // fields and CostOfGoodsPrdcd come from the last four rows read on the manufacturing
            // sheet.
            ITR6.ManufacturingAccount.ClosingStock = new BriteRex.API21.ITR6_24MainJson.ITRJSon.ClosingStockJSon();
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value)));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value)));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value)));
            ITR6.ManufacturingAccount.CostOfGoodsPrdcd = checked((long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value)));
            // The trading section reads sprTrading_Sheet1 column 6. Revenue, duties and closing
            // stock come from rows 2 to 19, and the debit side and intraday figures from rows 20
            // to 43.
            ITR6.TradingAccount = new BriteRex.API21.ITR6_24MainJson.ITRJSon.TradingAccountJSon();
            ITR6.TradingAccount.SaleOfGoods = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value)));
            ITR6.TradingAccount.SaleOfServices = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value)));
            // The list is created only when the table has at least one row. With an empty table
            // OtherOperatingRevenueDtls is never assigned here and keeps whatever the new
            // TradingAccountJSon holds for it.
            if (dtPL_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherOperatingRevenueDtls = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson>();
                int loopTo = dtPL_TR_OOR.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var OtherOpRevJson = new BriteRex.API21.ITR6_24MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson();
                    // Col1 is copied as text. A DBNull cell turns into an empty string through
                    // ToString, so blank names are passed on rather than skipped.
                    OtherOpRevJson.OperatingRevenueName = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                    // Val stops at the first character it cannot read as part of a number, so
                    // "2,500" in Col2 gives 2 and "2500 Rs" gives 2500.
                    OtherOpRevJson.OperatingRevenueAmt = checked((long)Math.Round(Conversion.Val(dtPL_TR_OOR.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccount.OtherOperatingRevenueDtls.Add(OtherOpRevJson);
                }
            }

            // The operating revenue total is read from its own cell and is not the sum of the list
            // just built, so the grid total and the table rows must be kept in step by whatever
            // fills them.
            ITR6.TradingAccount.OperatingRevenueTotal = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value)));
            ITR6.TradingAccount.SalesGrossReceiptsTotal = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value)));
            ITR6.TradingAccount.GrossRcptFromProfession = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value)));
            // Duties and taxes on the credit side go into the plain ExciseCustomsVATJson type,
            // filled from rows 8 to 16 with the total at row 16.
            ITR6.TradingAccount.ExciseCustomsVAT = new BriteRex.API21.ITR6_24MainJson.ITRJSon.ExciseCustomsVATJson();
            ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value)));
            ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value)));
            ITR6.TradingAccount.TotRevenueFrmOperations = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value)));
            ITR6.TradingAccount.ClsngStckOfFinishedStcks = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value)));
            ITR6.TradingAccount.TardingAccTotCred = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value)));

            // The debit side of the trading account starts at row 20. DirectExpenses comes from
            // row 26 while carriage, power and other direct expenses use rows 23 to 25, which
            // matches the out-of-sequence pattern in the manufacturing block.
            ITR6.TradingAccount.OpngStckOfFinishedStcks = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value)));
            ITR6.TradingAccount.Purchases = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value)));
            ITR6.TradingAccount.DirectExpenses = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value)));
            ITR6.TradingAccount.CarriageInward = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value)));
            ITR6.TradingAccount.PowerAndFuel = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value)));
            ITR6.TradingAccount.TotOthDirectExpenses = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value)));
            // Same build-only-if-non-empty rule as the revenue list: one OtherDirectExpensesJson
            // per table row, with Col1 as the nature text and Col2 converted through Val.
            if (dtPL_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherDirectExpenses = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson>();
                int loopTo1 = dtPL_TR_ODE.Rows.Count - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var OtherDirExpJson = new BriteRex.API21.ITR6_24MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson();
                    OtherDirExpJson.NatureOfDirectExpense = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                    OtherDirExpJson.Amount = checked((long)Math.Round(Conversion.Val(dtPL_TR_ODE.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccount.OtherDirectExpenses.Add(OtherDirExpJson);
                }
            }
            // DutyTaxPay is always created, even when every cell is blank. It uses the
            // ExciseCustomsVATWithCustomJson type, which carries the customs, countervailing and
            // special additional duty fields read from rows 28 to 30 ahead of the shared tax rows
            // 31 to 39.
            ITR6.TradingAccount.DutyTaxPay = new BriteRex.API21.ITR6_24MainJson.ITRJSon.TradingAccountJSon.DutyTaxPayJSon();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT = new BriteRex.API21.ITR6_24MainJson.ITRJSon.ExciseCustomsVATWithCustomJson();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value)));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value)));
            // Cost of goods produced is read again from the trading sheet's row 40 instead of
            // being copied from ManufacturingAccount.CostOfGoodsPrdcd, so the two values match
            // only if the sheets keep them equal.
            ITR6.TradingAccount.GoodsCostPrdcdFrmMA = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value)));
            ITR6.TradingAccount.GrossProfitFrmBusProf = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value)));
            ITR6.TradingAccount.IntradayTradingTurnOver = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[42, 6].Value)));
            ITR6.TradingAccount.IntradayTradingIncome = checked((long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value)));
            // PARTA_PL and its sub-objects read sprPLAccount_Sheet1 column 6, from row 0 for gross
            // profit through row 120 for the no-books-of-account figures.
            ITR6.PARTA_PL = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon();
            // i1 holds the same column index 6 used as a literal elsewhere, and only the
            // appropriation lines below read it.
            var i1 = 6;
            ITR6.PARTA_PL.CreditsToPL = new BriteRex.API21.ITR6_24MainJson.ITRJSon.CreditsToPLJSon();
            // Gross profit transferred from the trading account is read from the P&L sheet's row
            // 0, not taken from TradingAccount.GrossProfitFrmBusProf, so the two can differ if the
            // sheets disagree.
            ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome = new BriteRex.API21.ITR6_24MainJson.ITRJSon.OthIncomeJSon();
            // Other income fields take rows 2 to 11 in order. Row 1 is not read, and miscellaneous
            // and total other income follow at rows 12 and 13 after the detail list.
            ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value)));
            // Other-income detail rows become OtherIncDtlsJson items only when dtPL_AOI has rows,
            // each with Col1 as the nature of income and Col2 converted through Val.
            if (dtPL_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson>();
                int loopTo2 = dtPL_AOI.Rows.Count - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var OthInc = new BriteRex.API21.ITR6_24MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson();
                    OthInc.NatureOfIncome = dtPL_AOI.Rows[i]["Col1"].ToString();
                    OthInc.Amount = checked((long)Math.Round(Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls.Add(OthInc);
                }
            }
            ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value)));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value)));
            // Total credits come from row 14 of the sheet and are not recomputed from the gross
            // profit and other-income values above.
            ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitsToPLJSon();
            // DebitPlAcnt collects expense rows 15 to 95 of the P&L sheet. Its nested objects are
            // each created just before their fields are set, so none of their fields is written
            // before its object exists.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp = new BriteRex.API21.ITR6_24MainJson.ITRJSon.EmployeeCompJSon();
            // Employee compensation uses rows 22 to 32 with the total at row 32; row 21 is not
            // read.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value)));
            // The non-resident flag is taken from the cell's displayed Text, not its Value, using
            // a binary and therefore case-sensitive comparison. "Yes" gives "Y" and "No" gives
            // "N". Any other text, including "yes" or a blank cell, matches neither branch and
            // leaves AnyCompPaidToNonRes unassigned.
            if (Operators.CompareString(sprPLAccount_Sheet1.Cells[33, 6].Text, "Yes", false) == 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            }
            else if (Operators.CompareString(sprPLAccount_Sheet1.Cells[33, 6].Text, "No", false) == 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            }
            // The amount paid to non-residents is read whatever the flag above resolved to, so a
            // value in row 34 is sent even when the flag is blank.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[34, 6].Value)));
            // Insurance amounts use rows 36 to 39 with their total at row 40, and the staff
            // welfare through donation fields that follow continue from row 41 to row 69 without
            // gaps.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances = new BriteRex.API21.ITR6_24MainJson.ITRJSon.InsurancesJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value)));
            // Commission, royalty and professional fees share one layout: non-resident or
            // other-company amount, others and total from three consecutive rows (48–50, 52–54 and
            // 56–58). Rows 47, 51 and 55 between the groups are not read.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new BriteRex.API21.ITR6_24MainJson.ITRJSon.CommissionExpdrDtlsJSo();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls = new BriteRex.API21.ITR6_24MainJson.ITRJSon.RoyalityDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new BriteRex.API21.ITR6_24MainJson.ITRJSon.ProfessionalConstDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value)));
            // Rates and taxes use the ExciseCustomsVATWithCess type. Its Cess field sits at row 74
            // between VAT and the GST rows, so rows 71 to 80 do not line up with the trading
            // sheet's duty rows.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new BriteRex.API21.ITR6_24MainJson.ITRJSon.RatesTaxesPaysJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new BriteRex.API21.ITR6_24MainJson.ITRJSon.ExciseCustomsVATWithCess();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value)));
            // Audit fee at row 81 is the last fixed cell before the other-expenses detail list;
            // the P&L rows from here on are read in sequence up to row 120.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value)));
            // Other-expense detail rows become OtherExpensesDtlsJson items only when dtPL_OthEx
            // has rows. The aggregate OtherExpenses amount is read from row 82 separately
            // afterwards.
            if (dtPL_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson>();
                int loopTo3 = dtPL_OthEx.Rows.Count - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var OthEx = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson();
                    OthEx.ExpenseNature = dtPL_OthEx.Rows[i]["Col1"].ToString();
                    OthEx.Amount = checked((long)Math.Round(Conversion.Val(dtPL_OthEx.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(OthEx);
                }
            }
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value)));
            // BadDebtDtls is created unconditionally, so the totals and BadDebt values assigned
            // after the two lists always have an object to land in, even when both bad-debt tables
            // are empty.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon();
            // Bad debts with a PAN come from dtPL_BadD, with Col1 as the PAN and Col2 as the
            // amount. The list exists only when the table has rows, but its total at row 83 is
            // always written.
            if (dtPL_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson>();
                int loopTo4 = dtPL_BadD.Rows.Count - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var BadD = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson();
                    // The PAN is upper-cased before it is stored, so "abcde1234f" typed in the
                    // grid is sent as "ABCDE1234F".
                    BadD.PAN = Strings.UCase((string)dtPL_BadD.Rows[i]["Col1"].ToString());
                    BadD.Amount = checked((long)Math.Round(Conversion.Val(dtPL_BadD.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(BadD);
                }
            }
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value)));
            // Bad debts for parties without a PAN take ten columns per row: name, address parts in
            // Col2 to Col7, country in Col8, postal code in Col9 and amount in Col10.
            if (dtPL_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson>();
                int loopTo5 = dtPL_OthBadD.Rows.Count - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var BadD = new BriteRex.API21.ITR6_24MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson();
                    BadD.Name = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                    BadD.FlatDoorBlockNumber = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                    // Building name and street are optional and are assigned only when their text
                    // is non-empty. DBNull converts to an empty string, so a null cell also leaves
                    // the property unassigned.
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
                    {
                        BadD.PremisesBuildingName = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                    }
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
                    {
                        BadD.RoadStreetPostOffice = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                    }
                    BadD.AreaLocality = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                    BadD.TownCityDistrict = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                    BadD.StateCode = TPITRMod1.EncodeState(dtPL_OthBadD.Rows[i]["Col7"].ToString());
                    // A country entry with a hyphen keeps only the part after the first hyphen, so
                    // "ABC-12" gives "12". An entry with no hyphen, blank included, falls back to
                    // "91".
                    if (dtPL_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                    {
                        BadD.CountryCode = dtPL_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    }
                    else
                    {
                        BadD.CountryCode = "91";
                    }
                    // An exact, case-sensitive match of Col9 against "FOREIGN" puts that same text
                    // into ZipCode and leaves PinCode unset. Any other text goes through Val into
                    // PinCode, so "560 001" becomes 560001 because Val skips spaces, and a blank
                    // cell becomes 0.
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
                    {
                        BadD.ZipCode = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                    }
                    else
                    {
                        BadD.PinCode = checked((long)Math.Round(Conversion.Val(dtPL_OthBadD.Rows[i]["Col9"].ToString())));
                    }
                    // The amount for each party without a PAN is in Col10. Like every other
                    // Val-based amount, a blank cell becomes 0, so the row is still added.
                    BadD.Amount = checked((long)Math.Round(Conversion.Val(dtPL_OthBadD.Rows[i]["Col10"].ToString())));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(BadD);
                }
            }
            // The no-PAN total, the small-amount bucket and the overall bad debt figure come from
            // rows 84 to 86 and are not derived from either list.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value)));
            // PBIDTA at row 89 is copied as entered. Interest details at rows 91 to 93 follow,
            // with row 90 not read, and depreciation and PBT at rows 94 and 95 are likewise copied
            // rather than computed.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new BriteRex.API21.ITR6_24MainJson.ITRJSon.InterestExpdrtDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value)));
            // Tax provisions and the amount available for appropriation use rows 96 to 100, and
            // TaxProvAppr sits under DebitsToPL beside DebitPlAcnt rather than inside it.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr = new BriteRex.API21.ITR6_24MainJson.ITRJSon.TaxProvApprJSon();
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations = new BriteRex.API21.ITR6_24MainJson.ITRJSon.AppropriationsJSon();
            // Appropriations at rows 102 to 107 go through a different conversion: Val's double is
            // turned into text and then parsed back with Conversions.ToLong instead of the checked
            // Math.Round cast used elsewhere. Blank cells still end up as 0 because Val returns 0
            // for them.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[102, i1].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[103, i1].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, i1].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[105, i1].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[106, i1].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[107, i1].Value)));
            // The balance transferred to partners' accounts at row 108 returns to the usual
            // checked rounding conversion.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[108, 6].Value)));
            // 'New 44AE schedule UA
            double mult = 0;
            // mult and Months add up presumptive income and holding months across the 44AE vehicle
            // rows. They start at zero, so an empty vehicle table still yields zero totals at the
            // end.
            short Months = 0;

            // The 44AE business list is built only when row 109 of the P&L sheet is non-zero. It
            // scans the business-activity grid from row 0 up to NonEmptyRowCount minus 1 and keeps
            // only rows whose column 4 text is exactly "44AE".
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) != 0)
            {
                ITR6.PARTA_PL.NatOfBus44AE = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson>();
                int loopTo6 = sprBusinessActivity_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo6; i++)
                { 
                    if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[i, 4].Text, "44AE", false) == 0)
                    {
                        var NatBus44AE = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson();
                        // The code and name are copied from columns 0 and 1 of the activity grid
                        // as displayed text.
                        NatBus44AE.CodeAE = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                        NatBus44AE.NameOfBusiness = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                        // The description joins columns 2 and 3 with a space and trims the result,
                        // so "Goods" with an empty column 3 gives "Goods" rather than "Goods ".
                        NatBus44AE.Description = Strings.Trim((string)(sprBusinessActivity_Sheet1.Cells[i, 2].Text + " " + sprBusinessActivity_Sheet1.Cells[i, 3].Text));
                        ITR6.PARTA_PL.NatOfBus44AE.Add(NatBus44AE);
                    }
                }
            }

            i = 0;
            // One GoodsDtlsUs44AEJson is added per row of dtPL_44AE, and the list is created only
            // when the table has rows. The month and income totals below are written in every
            // case.
            if (dtPL_44AE.Rows.Count > 0)
            {
                ITR6.PARTA_PL.GoodsDtlsUs44AE = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson>();
                int loopTo7 = dtPL_44AE.Rows.Count - 1;
                for (i = 0; i <= loopTo7; i++)
                {
                    var GoodsCar = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson();
                    GoodsCar.RegNumberGoodsCarriage = dtPL_44AE.Rows[i]["Col1"].ToString();
                    GoodsCar.OwnedLeasedHiredFlag = dtPL_44AE.Rows[i]["Col2"].ToString();
                    // Tonnage, holding period and presumptive income are parsed with
                    // Conversions.ToLong on the raw text, not Val. A blank or non-numeric cell
                    // here throws InvalidCastException instead of becoming 0.
                    GoodsCar.TonnageCapacity = Conversions.ToLong( dtPL_44AE.Rows[i]["Col3"].ToString());
                    GoodsCar.HoldingPeriod = Conversions.ToLong( dtPL_44AE.Rows[i]["Col4"].ToString());
                    GoodsCar.PresumptiveIncome =Conversions.ToLong(dtPL_44AE.Rows[i]["Col5"].ToString());
                    // The running totals use Val on the same Col5 and Col4 text. For example, two
                    // vehicles with 12 and 7 months and incomes of 90000 and 52500 give Months 19
                    // and mult 142500.
                    mult = mult + Conversion.Val(dtPL_44AE.Rows[i]["Col5"].ToString());
                    // Months is a short, and the checked conversion throws OverflowException if
                    // the running total passes 32767.
                    Months = checked((short)Math.Round(Months + Conversion.Val(dtPL_44AE.Rows[i]["Col4"].ToString())));
                    ITR6.PARTA_PL.GoodsDtlsUs44AE.Add(GoodsCar);
                }
            }

            // The total months and the goods income are written even when no vehicle rows exist,
            // in which case both are 0.
            ITR6.PARTA_PL.TotalNumOfMonths = Conversions.ToLong(Months.ToString());
            ITR6.PARTA_PL.TotalPrsumptvIncUs44EGoods = checked((long)Math.Round(mult));
            // Presumptive income net of partner remuneration is mult minus Val of the text box.
            // With mult 142500 and "20000" in the box the result is 122500, and it goes negative
            // if the box exceeds the vehicle total.
            ITR6.PARTA_PL.TotalPrsumptvIncUs44E = checked((long)Math.Round(mult - Conversion.Val(txtSalRemrtnToPartnerFirm.Text)));
            // The single | evaluates both comparisons. The section list is built when either row
            // 115 or row 120 holds a non-zero value, and then all four sections are added even if
            // some of their cells are blank.
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value) != 0 | Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value) != 0)
            {
                ITR6.PARTA_PL.NoBooksOfAccPLDetails = new List<BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson>();
                // A new object is created before each section, because the list stores references.
                // Reusing one instance would leave all four entries pointing at the last section's
                // values.
                var NoBooksOfAccPLDetailsJSon = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsJSon.Section = "44B";
                // Gross receipts for 44B, 44BB, 44BBA and 44BBB come from rows 111 to 114, and
                // their net profits from rows 116 to 119.
                NoBooksOfAccPLDetailsJSon.GrossReceipt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value)));
                NoBooksOfAccPLDetailsJSon.NetProfit = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value)));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsJSon);

                NoBooksOfAccPLDetailsJSon = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsJSon.Section = "44BB";
                NoBooksOfAccPLDetailsJSon.GrossReceipt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[112, 6].Value)));
                NoBooksOfAccPLDetailsJSon.NetProfit = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value)));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsJSon);

                NoBooksOfAccPLDetailsJSon = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsJSon.Section = "44BBA";
                NoBooksOfAccPLDetailsJSon.GrossReceipt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value)));
                NoBooksOfAccPLDetailsJSon.NetProfit = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value)));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsJSon);

                NoBooksOfAccPLDetailsJSon = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsJSon.Section = "44BBB";
                NoBooksOfAccPLDetailsJSon.GrossReceipt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value)));
                NoBooksOfAccPLDetailsJSon.NetProfit = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value)));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsJSon);
            }

            // The aggregate NoBooksOfAccPL object is always created and filled from rows 115 and
            // 120, the same two cells that decide whether the per-section list above is built.
            ITR6.PARTA_PL.NoBooksOfAccPL = new BriteRex.API21.ITR6_24MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLJson();
            ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value)));
            ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit = checked((long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value)));
            
        }
    }
}
