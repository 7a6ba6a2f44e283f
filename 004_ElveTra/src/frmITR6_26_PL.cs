/*
 * Copies the figures of three spreadsheet sheets and several detail DataTables on the form into
 * the manufacturing account, trading account and profit-and-loss sections of the ITR6 JSON object.
 * The single method reads column 5 of each sheet at fixed row indexes. It turns every amount into
 * a whole long through Conversion.Val, Math.Round and a checked cast. It builds a list for a
 * repeating group only when that group's DataTable has rows. Totals and subtotals are read from
 * their own cells rather than summed here, so the sheets must already hold consistent figures
 * before the call. The loop counter i is a form-level field that every loop shares, and the method
 * sets it back to 0 at the end.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void GeneratePARTA_PL_IAS(ref ITR6JSon ITR6)
        {
            // OPENING INVENTORY
            ITR6.ManufacturingAccountIndAS = new ManufacturingAccountIndASJSon();
            // Each section object is created anew with new, so a second call throws away
            // everything a previous call wrote into ManufacturingAccountIndAS rather than merging
            // with it. Because ITR6 is passed by ref and filled in place, an exception part way
            // through leaves the sections assigned so far in the object.
            ITR6.ManufacturingAccountIndAS.OpeningInventory = new Openinginventory1JSon();
            // Every amount in this method follows one pattern. Conversion.Val reads the leading
            // number of the cell value and gives 0 for empty or non-numeric text, and text such as
            // "1,234" stops at the comma and yields 1. Math.Round then rounds half to even, so 2.5
            // becomes 2 and 3.5 becomes 4. The checked cast throws OverflowException when the
            // result lies outside the long range.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value)));
            // The total is taken from row 3 and not computed from rows 1 and 2. If those rows hold
            // 100 and 50 and row 3 holds 140, the JSON carries 140.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value)));
            // DirectExpenses is read from row 10, below rows 7 to 9, which feed the
            // CarriageInward, PowerAndFuel and OthDirectExpenses lines that follow. Rows 6 and 11
            // of this sheet are not read anywhere in the method.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value)));
            // Rows 12 to 17 are the individual factory overhead items, row 18 is their total, and
            // row 19 is the total debit side. As with the other totals, each figure is copied as
            // the sheet shows it.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value)));

            // CLOSING INVENTORY
            ITR6.ManufacturingAccountIndAS.ClosingStock = new Closingstock1JSon();
            // Closing stock comes from rows 21 to 23, and row 20 is not read.
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value)));
            // CostOfGoodsPrdcd is set on ManufacturingAccountIndAS itself, not inside
            // ClosingStock, even though it is read from the next row (24) of the same sheet.
            ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd = checked((long)Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value)));

            //' TRADING
            ITR6.TradingAccountIndAS = new TradingAccountIndASJSon();
            // The trading sheet is read from row 2 onward, so rows 0 and 1 never reach the JSON.
            ITR6.TradingAccountIndAS.SaleOfGoods = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[2, 5].Value)));
            ITR6.TradingAccountIndAS.SaleOfServices = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[3, 5].Value)));
            // The other operating revenue list is created only when dtPLIAS_TR_OOR has at least
            // one row. With zero rows, OtherOperatingRevenueDtls is never assigned and keeps
            // whatever value the new TradingAccountIndASJSon gave it.
            if (dtPLIAS_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls = new List<TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson>();
                // The upper bound is fixed before the loop starts, so the loop visits exactly the
                // rows present at this point. An empty table never reaches here because of the
                // guard above.
                int loopTo = dtPLIAS_TR_OOR.Rows.Count - 1;
                // i is not declared locally; the loop writes the shared form field.
                for (i = 0; i <= loopTo; i++)
                {
                    var obj = new TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson();
                    // Col1 goes in as plain text. A DBNull cell's ToString gives an empty string,
                    // so a blank Col2 becomes an amount of 0 through Val.
                    obj.OperatingRevenueName = dtPLIAS_TR_OOR.Rows[i]["Col1"].ToString();
                    obj.OperatingRevenueAmt = checked((long)Math.Round(Conversion.Val(dtPLIAS_TR_OOR.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls.Add(obj);
                }
            }

            // OperatingRevenueTotal comes from row 4 and is not the sum of the list amounts. For
            // example, list rows of 300 and 200 with row 4 holding 450 still send 450.
            ITR6.TradingAccountIndAS.OperatingRevenueTotal = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[4, 5].Value)));
            ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[5, 5].Value)));
            ITR6.TradingAccountIndAS.GrossRcptFromProfession = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[6, 5].Value)));
            // The tax heads deducted from revenue occupy rows 8 to 15, with row 16 holding their
            // total and row 7 left unread.
            ITR6.TradingAccountIndAS.ExciseCustomsVAT = new ExciseCustomsVATJson();
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[8, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[9, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[10, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[11, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[12, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[13, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[14, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[15, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[16, 5].Value)));
            // Row 17 is the revenue-from-operations figure and row 19 the trading credit total.
            // Both are read directly rather than derived from the rows above them.
            ITR6.TradingAccountIndAS.TotRevenueFrmOperations = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[17, 5].Value)));
            ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[18, 5].Value)));
            ITR6.TradingAccountIndAS.TardingAccTotCred = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[19, 5].Value)));
            ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[20, 5].Value)));
            ITR6.TradingAccountIndAS.Purchases = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[21, 5].Value)));
            // DirectExpenses comes from row 26, while its parts come from rows 23 to 25 on the
            // next three lines. Row 22 is not read.
            ITR6.TradingAccountIndAS.DirectExpenses = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[26, 5].Value)));
            ITR6.TradingAccountIndAS.CarriageInward = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[23, 5].Value)));
            ITR6.TradingAccountIndAS.PowerAndFuel = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[24, 5].Value)));
            ITR6.TradingAccountIndAS.TotOthDirectExpenses = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[25, 5].Value)));
            // The other direct expenses list follows the same rule as the revenue list: it exists
            // only when dtPLIAS_TR_ODE has rows, and each row supplies a nature text from Col1 and
            // an amount from Col2.
            if (dtPLIAS_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccountIndAS.OtherDirectExpenses = new List<TradingAccountIndASJSon.OtherDirectExpensesJson>();
                int loopTo1 = dtPLIAS_TR_ODE.Rows.Count - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var obj = new TradingAccountIndASJSon.OtherDirectExpensesJson();
                    obj.NatureOfDirectExpense = dtPLIAS_TR_ODE.Rows[i]["Col1"].ToString();
                    obj.Amount = checked((long)Math.Round(Conversion.Val(dtPLIAS_TR_ODE.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccountIndAS.OtherDirectExpenses.Add(obj);
                }
            }

            // DutyTaxPay uses a separate ExciseCustomsVATWithCustomJson object. It carries custom,
            // countervailing and special additional duty at rows 28 to 30 ahead of the same tax
            // heads already read for revenue at rows 8 to 16. Row 27 is skipped, and row 39 is the
            // total.
            ITR6.TradingAccountIndAS.DutyTaxPay = new Dutytaxpay1JSon();
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT = new ExciseCustomsVATWithCustomJson();
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[28, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[29, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[30, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[31, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[32, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[33, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[34, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[35, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[36, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[37, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[38, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[39, 5].Value)));
            // GoodsCostPrdcdFrmMA is read from trading row 40 and is not copied from
            // CostOfGoodsPrdcd, which came from manufacturing row 24. If the two sheets disagree,
            // the JSON carries both figures as they stand.
            ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[40, 5].Value)));
            ITR6.TradingAccountIndAS.GrossProfitFrmBusProf = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[41, 5].Value)));
            // Rows 42 to 45 hold intraday and futures turnover and income as two turnover/income
            // pairs; they close the trading section.
            ITR6.TradingAccountIndAS.IntradayTradingTurnOver = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[42, 5].Value)));
            ITR6.TradingAccountIndAS.IntradayTradingIncome = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[43, 5].Value)));
            ITR6.TradingAccountIndAS.TurnoverFutureTrd = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[44, 5].Value)));
            ITR6.TradingAccountIndAS.IncomeFutureTrd = checked((long)Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[45, 5].Value)));

            //'PROFIT & LOSS

            ITR6.PARTA_PLIndAS = new PARTA_PLIndASJSon();
            // Unlike the other two sheets, the P&L sheet is read from row 0. Row 1 is skipped
            // before the other-income items at rows 2 to 11.
            ITR6.PARTA_PLIndAS.CreditsToPL = new Creditstopl1JSon();
            ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[0, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome = new Othincome1JSon();
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[2, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[3, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[4, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[5, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[6, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[7, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[8, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[9, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[10, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[11, 5].Value)));
            // Detail lines for other income are added from dtPLIAS_AOI only when it has rows.
            // MiscOthIncome and the totals below are still read from the sheet whether or not the
            // list exists.
            if (dtPLIAS_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls = new List<Othincome1JSon.OtherIncDtlsJson>();
                int loopTo2 = dtPLIAS_AOI.Rows.Count - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var obj = new Othincome1JSon.OtherIncDtlsJson();
                    obj.OthersDesc = dtPLIAS_AOI.Rows[i]["Col1"].ToString();
                    obj.OthersAmount = checked((long)Math.Round(Conversion.Val(dtPLIAS_AOI.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls.Add(obj);
                }
            }
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[12, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value)));
            // Row 14 closes the credit side; the debit side starts on the very next row.
            ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[14, 5].Value)));

            // The debit side starts at row 15. Rows 15 to 20 are single expense heads, and
            // employee compensation follows from row 22 after an unread row 21.
            ITR6.PARTA_PLIndAS.DebitsToPL = new Debitstopl1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt = new Debitplacnt1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[15, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[16, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[17, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[18, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[19, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[20, 5].Value)));

            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp = new Employeecomp1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[22, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[23, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[24, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[25, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[26, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[27, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[28, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[29, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[30, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[31, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[32, 5].Value)));
            // The flag compares the cell's displayed Text, not its Value, using a case-sensitive
            // binary comparison. Only exactly "Yes" gives "Y" and exactly "No" gives "N". Any
            // other text, such as "yes" or an empty cell, leaves AnyCompPaidToNonRes unassigned.
            if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "Yes", false) == 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            }
            else if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "No", false) == 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            }

            // The amount paid to non-residents is read whatever the Yes/No answer was, so a "No"
            // row with a figure still sends the figure.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[34, 5].Value)));
            // Insurance heads are at rows 36 to 39 with their total at row 40; row 35 is skipped.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances = new Insurances1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[36, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[37, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[38, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[39, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[40, 5].Value)));
            // Rows 41 to 46 are single expense heads read one-to-one into DebitPlAcnt.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[41, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[42, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[43, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[44, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[45, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[46, 5].Value)));
            // Commission, royalty and professional consultancy each use a three-row block of
            // non-resident/other-company amount, others and total: rows 48–50, 52–54 and 56–58.
            // The row before each block (47, 51 and 55) is not read.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new Commissionexpdrdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[48, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[49, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[50, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls = new Royalitydtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[52, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[53, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[54, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new Professionalconstdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[56, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[57, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[58, 5].Value)));
            // Rows 59 to 69 map one-to-one onto single expense heads, with no skipped rows.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[59, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[60, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[61, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[62, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[63, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[64, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[65, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[66, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[67, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[68, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[69, 5].Value)));

            // RatesTaxesPays uses an ExciseCustomsVATWithCess object, whose Cess field at row 74
            // sits between VAT and the GST heads. The block covers rows 71 to 80 with row 70
            // unread and row 80 as its total.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new Ratestaxespays1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new ExciseCustomsVATWithCess();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[71, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[72, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[73, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[74, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[75, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[76, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[77, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[78, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[79, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[80, 5].Value)));

            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[81, 5].Value)));
            // The other expenses detail list is built from dtPLIAS_OthEx only when it has rows.
            // The OtherExpenses figure that follows still comes from row 82 of the sheet.
            if (dtPLIAS_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new List<Debitplacnt1JSon.OtherExpensesDtlsJson>();
                int loopTo3 = dtPLIAS_OthEx.Rows.Count - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var obj = new Debitplacnt1JSon.OtherExpensesDtlsJson();
                    obj.ExpenseNature = dtPLIAS_OthEx.Rows[i]["Col1"].ToString();
                    obj.Amount = checked((long)Math.Round(Conversion.Val(dtPLIAS_OthEx.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(obj);
                }
            }
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[82, 5].Value)));

            // BadDebtDtls is created unconditionally, so its total fields are always set even when
            // both of its detail lists are left unassigned.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls = new Baddebtdtls1JSon();
            if (dtPLIAS_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new List<Baddebtdtls1JSon.BadDebtAmtDtlsJson>();
                int loopTo4 = dtPLIAS_BadD.Rows.Count - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var obj = new Baddebtdtls1JSon.BadDebtAmtDtlsJson();
                    // The identifier text is uppercased, for example "abc12" becomes "ABC12"; no
                    // other check is made on its content or length.
                    obj.PAN = Strings.UCase(dtPLIAS_BadD.Rows[i]["Col1"].ToString());
                    obj.Amount = checked((long)Math.Round(Conversion.Val(dtPLIAS_BadD.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(obj);
                }
            }
            // The total for bad debts with an identifier comes from row 83, not from summing the
            // list above.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[83, 5].Value)));
            // Each row of dtPLIAS_OthBadD describes a debtor without an identifier. Columns Col1
            // to Col10 hold the name, the address parts, state, country, postal code and amount,
            // in that order.
            if (dtPLIAS_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new List<Baddebtdtls1JSon.OthersPANNotAvlblDtlJson>();
                int loopTo5 = dtPLIAS_OthBadD.Rows.Count - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var obj = new Baddebtdtls1JSon.OthersPANNotAvlblDtlJson();
                    obj.Name = dtPLIAS_OthBadD.Rows[i]["Col1"].ToString();
                    obj.FlatDoorBlockNumber = dtPLIAS_OthBadD.Rows[i]["Col2"].ToString();
                    // Col3 and Col4 are copied only when non-empty, so a blank premises or street
                    // leaves that property unassigned instead of holding an empty string. The
                    // other address columns are copied even when blank.
                    if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
                    {
                        obj.PremisesBuildingName = dtPLIAS_OthBadD.Rows[i]["Col3"].ToString();
                    }

                    if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
                    {
                        obj.RoadStreetPostOffice = dtPLIAS_OthBadD.Rows[i]["Col4"].ToString();
                    }

                    obj.AreaLocality = dtPLIAS_OthBadD.Rows[i]["Col5"].ToString();
                    obj.TownCityDistrict = dtPLIAS_OthBadD.Rows[i]["Col6"].ToString();
                    // StateCode receives whatever TPITRMod1.EncodeState returns for the Col7 text.
                    obj.StateCode = TPITRMod1.EncodeState(dtPLIAS_OthBadD.Rows[i]["Col7"].ToString());
                    // When Col8 contains a hyphen, the country code is the piece after the first
                    // hyphen, so "X-12" gives "12" and "A-B-C" gives "B". Text without a hyphen,
                    // including an empty cell, falls back to "91".
                    if (dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                    {
                        obj.CountryCode = dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    }
                    else
                    {
                        obj.CountryCode = "91";
                    }

                    // Only Col9 text exactly equal to "FOREIGN", case-sensitive, takes this
                    // branch, and ZipCode then receives that same text. Every other value goes to
                    // PinCode.
                    if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
                    {
                        obj.ZipCode = dtPLIAS_OthBadD.Rows[i]["Col9"].ToString();
                    }
                    else
                    {
                        // Conversions.ToLong throws InvalidCastException for empty or non-numeric
                        // text, unlike the Val-based amounts that fall back to 0. One row with a
                        // blank Col9 therefore stops the whole method here.
                        obj.PinCode = Conversions.ToLong(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString());
                    }

                    obj.Amount = checked((long)Math.Round(Conversion.Val(dtPLIAS_OthBadD.Rows[i]["Col10"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(obj);
                }
            }
            // Rows 84 to 86 hold the total of the no-identifier list, the combined small-amount
            // figure and the overall bad debt. Each is read as entered.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[84, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[85, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[86, 5].Value)));
            // Row 89 is read into PBIDTA directly, like every other subtotal, rather than derived
            // from the credit and debit rows above.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[87, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[88, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[89, 5].Value)));
            // Interest expenditure uses rows 91 to 93 as non-resident/other-company amount, others
            // and total; row 90 is skipped.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new Interestexpdrtdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[91, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[92, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[93, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[94, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[95, 5].Value)));
            // Tax provision and appropriation figures sit inside DebitsToPL and continue the same
            // sheet at rows 96 to 100. Row 101 is unread before the appropriation block.
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr = new Taxprovappr1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[96, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[97, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[98, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[99, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[100, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations = new Appropriations1JSon();
            // Appropriations at rows 102 to 107 take a different route: the Val result is turned
            // into text and Conversions.ToLong parses that text back into a long. This path uses
            // no checked cast or Math.Round, yet a whole-number cell gives the same long as the
            // other lines.
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[102, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[103, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[104, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[105, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[106, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[107, 5].Value)));
            // Row 108 returns to the checked Math.Round pattern used everywhere else.
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[108, 5].Value)));
            // Other comprehensive income fills rows 110 to 126 in two groups: items not
            // reclassified (110–117) and items reclassified (119–125), followed by the grand
            // total.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc = new OtherComprnsvIncJSon();

            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL = new ItemsNotReclsfdPnLJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[110, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[111, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[112, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[113, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[114, 5].Value)));
            // This table is indexed with lowercase "col1" and "col2". DataRow name lookup falls
            // back to a case-insensitive match, so it finds columns named Col1 and Col2 as long as
            // no two columns differ only in case.
            if (dtPLIAS_ItemsNotRecls.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls = new List<ItemsNotReclsfdPnLJSon.OtherIncDtlsJson>();
                int loopTo6 = dtPLIAS_ItemsNotRecls.Rows.Count - 1;
                for (i = 0; i <= loopTo6; i++)
                {
                    var obj = new ItemsNotReclsfdPnLJSon.OtherIncDtlsJson();
                    obj.OthersDesc = dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
                    obj.OthersAmount = checked((long)Math.Round(Conversion.Val(dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString())));
                    ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls.Add(obj);
                }
            }

            // Rows 115 to 117 give the others total, the income tax effect and the group total,
            // read after the detail list has been built.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[115, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[116, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[117, 5].Value)));
            // The reclassified group starts at row 119, leaving row 118 unread, and has its own
            // detail list from dtPLIAS_ItemsRecls.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL = new ItemsReclsfdPnLJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[119, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[120, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[121, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[122, 5].Value)));
            if (dtPLIAS_ItemsRecls.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls = new List<ItemsReclsfdPnLJSon.OtherIncDtlsJson>();
                int loopTo7 = dtPLIAS_ItemsRecls.Rows.Count - 1;
                for (i = 0; i <= loopTo7; i++)
                {
                    var obj = new ItemsReclsfdPnLJSon.OtherIncDtlsJson();
                    // Here the description goes into NatureOfIncome instead of OthersDesc as in
                    // the other group, since the two detail types have different field names.
                    obj.NatureOfIncome = dtPLIAS_ItemsRecls.Rows[i]["Col1"].ToString();
                    obj.Amount = checked((long)Math.Round(Conversion.Val(dtPLIAS_ItemsRecls.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls.Add(obj);
                }
            }

            // Rows 123 to 125 close the reclassified group, and row 126 gives the total
            // comprehensive income.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[123, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[124, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[125, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome = checked((long)Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[126, 5].Value)));


            // After a loop runs, i holds the last loop's row count because the loop exits once i
            // passes its bound. If every table was empty, i still holds whatever value it had
            // before. Setting it to 0 leaves the shared field at a known value for whatever code
            // reads it next.
            i = 0;
        }
    }
}
