/*
 * Copies the Ind AS manufacturing account, trading account and profit-and-loss statement,
 * including other comprehensive income, from three spreadsheet grids and eight detail DataTables
 * into the ITR6 return object passed in. Every scalar comes from column 5 of a fixed grid row and
 * passes through Conversion.Val, Math.Round and Convert.ToInt64, so blank or non-numeric text
 * becomes 0. Each section and nested object is built as a new instance and assigned over whatever
 * the object held before, so a second call replaces rather than merges. Totals are copied from
 * their own grid rows and never summed here, so they are only as current as the grid when the
 * method runs.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Security;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;


namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads the manufacturing grid (rows 1 to 24), then the trading grid (rows 2 to 43), then
        /// the profit-and-loss grid (rows 0 to 126), filling each detail list at the point where it
        /// sits in the object tree. Property order does not follow row order everywhere and several
        /// rows are never read, so a change has to be matched by row index, not by position in this
        /// method. Any conversion that throws, such as an overflowing amount or a non-numeric pin
        /// code, stops the method part way and leaves only the sections built up to that point.
        /// </summary>
        private void GeneratePARTA_PL_IAS(ref ITR6JSon ITR6)
        {
            // Creating a new ManufacturingAccountIndAS first means no value from an earlier run
            // can survive in this section; the same pattern repeats for every section and
            // sub-object below.
            ITR6.ManufacturingAccountIndAS = new ManufacturingAccountIndASJSon();
            ITR6.ManufacturingAccountIndAS.OpeningInventory = new Openinginventory1JSon();
            // Conversion.Val reads the leading numeric part of text and stops at the first
            // character it cannot use, so a text cell holding 1,250 gives 1 and an empty string
            // gives 0. Math.Round then rounds halves to even, so 12.5 becomes 12 and 13.5 becomes
            // 14, before Convert.ToInt64 produces the long.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value)));
            // The inventory total is taken from row 3 as it stands in the grid, not by adding rows
            // 1 and 2 here.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value)));
            // DirectExpenses is read from row 10, below the lines of rows 7 to 9 that are assigned
            // after it, and rows 6 and 11 are not read at all, so row indices cannot be inferred
            // from statement order.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value)));

            ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value)));
            // Factory overhead lines run from row 12 to row 17, with their total at row 18 and the
            // total of all debits at row 19, each copied as it stands.
            ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value)));
            ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value)));

            // ClosingStock is a separate object beside OpeningInventory, filled from rows 21 to 23
            // after row 20, which is not read.
            ITR6.ManufacturingAccountIndAS.ClosingStock = new Closingstock1JSon();
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value)));
            ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value)));
            // CostOfGoodsPrdcd belongs to the manufacturing account itself rather than to
            // ClosingStock, though it comes from the next grid row, 24.
            ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd = Convert.ToInt64(Math.Round(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value)));

            // The trading grid is read from row 2 onward; rows 0 and 1 are not used.
            ITR6.TradingAccountIndAS = new TradingAccountIndASJSon();
            ITR6.TradingAccountIndAS.SaleOfGoods = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[2, 5].Value)));
            ITR6.TradingAccountIndAS.SaleOfServices = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[3, 5].Value)));

            // The list is created only when the table has rows; with an empty table the property
            // is not assigned here and keeps whatever a new TradingAccountIndASJSon starts with.
            if (dtPLIAS_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls = new System.Collections.Generic.List<TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson>();
                // The bound is Count - 1 with an inclusive test, so every row from 0 to the last
                // is visited once, in table order.
                int loopTo = dtPLIAS_TR_OOR.Rows.Count - 1;
                for (int i = 0; i <= loopTo; i++)
                {
                    TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson dd_OperRev = new TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson();
                    // Columns are looked up by name; a DBNull cell gives an empty string through
                    // ToString, which Val turns into an amount of 0.
                    dd_OperRev.OperatingRevenueName = dtPLIAS_TR_OOR.Rows[i]["Col1"].ToString();
                    // Rows are added with no filtering, so a blank row still produces an entry
                    // with an empty name and amount 0.
                    dd_OperRev.OperatingRevenueAmt = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_TR_OOR.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls.Add(dd_OperRev);
                }
            }

            // OperatingRevenueTotal comes from grid row 4 and is not summed from the detail rows
            // just added, so the two agree only if the grid already reflects the table.
            ITR6.TradingAccountIndAS.OperatingRevenueTotal = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[4, 5].Value)));
            ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[5, 5].Value)));
            ITR6.TradingAccountIndAS.GrossRcptFromProfession = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[6, 5].Value)));
            // This ExciseCustomsVAT block is read from rows 8 to 16 with row 7 skipped; the
            // DutyTaxPay block further down uses the same field names on a different type and
            // different rows.
            ITR6.TradingAccountIndAS.ExciseCustomsVAT = new ExciseCustomsVATJson();
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[8, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[9, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[10, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[11, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[12, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[13, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[14, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[15, 5].Value)));
            ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[16, 5].Value)));
            // Rows 17 to 21 carry the revenue total, closing and opening finished stock, the
            // credit total and purchases, all copied without cross-checking.
            ITR6.TradingAccountIndAS.TotRevenueFrmOperations = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[17, 5].Value)));
            ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[18, 5].Value)));
            ITR6.TradingAccountIndAS.TardingAccTotCred = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[19, 5].Value)));
            ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[20, 5].Value)));
            ITR6.TradingAccountIndAS.Purchases = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[21, 5].Value)));

            // As in the manufacturing account, DirectExpenses comes from a later row (26) than the
            // lines assigned after it, and row 22 is not read.
            ITR6.TradingAccountIndAS.DirectExpenses = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[26, 5].Value)));
            ITR6.TradingAccountIndAS.CarriageInward = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[23, 5].Value)));
            ITR6.TradingAccountIndAS.PowerAndFuel = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[24, 5].Value)));
            // TotOthDirectExpenses at row 25 is the grid figure; the detail table below is copied
            // separately and not compared with it.
            ITR6.TradingAccountIndAS.TotOthDirectExpenses = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[25, 5].Value)));
            if (dtPLIAS_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccountIndAS.OtherDirectExpenses = new System.Collections.Generic.List<TradingAccountIndASJSon.OtherDirectExpensesJson>();
                int loopTo1 = dtPLIAS_TR_ODE.Rows.Count - 1;
                for (int i = 0; i <= loopTo1; i++)
                {

                    // Each table row becomes a new OtherDirectExpensesJson with Col1 as the nature
                    // and Col2 as the amount, appended in table order.
                    TradingAccountIndASJSon.OtherDirectExpensesJson dd_sdadher = new TradingAccountIndASJSon.OtherDirectExpensesJson();
                    dd_sdadher.NatureOfDirectExpense = dtPLIAS_TR_ODE.Rows[i]["Col1"].ToString();
                    dd_sdadher.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_TR_ODE.Rows[i]["Col2"].ToString())));
                    ITR6.TradingAccountIndAS.OtherDirectExpenses.Add(dd_sdadher);


                }


            }
            // DutyTaxPay gets an ExciseCustomsVATWithCustomJson, which carries three extra fields
            // (CustomDuty, CounterVailDuty, SplAddDuty) from rows 28 to 30 before the shared duty
            // fields at rows 31 to 39; row 27 is not read.
            ITR6.TradingAccountIndAS.DutyTaxPay = new Dutytaxpay1JSon();
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT = new ExciseCustomsVATWithCustomJson();
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[28, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[29, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[30, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[31, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[32, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[33, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[34, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[35, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[36, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[37, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[38, 5].Value)));
            ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[39, 5].Value)));


            // Rows 40 to 43 close the trading account and are set on TradingAccountIndAS itself,
            // after the nested duty block.
            ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[40, 5].Value)));
            ITR6.TradingAccountIndAS.GrossProfitFrmBusProf = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[41, 5].Value)));
            ITR6.TradingAccountIndAS.IntradayTradingTurnOver = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[42, 5].Value)));
            ITR6.TradingAccountIndAS.IntradayTradingIncome = Convert.ToInt64(Math.Round(Conversion.Val(spr_Trading_Ind_Sheet1.Cells[43, 5].Value)));

            // Unlike the other two grids, the profit-and-loss grid is read from row 0; row 1 is
            // not read.
            ITR6.PARTA_PLIndAS = new PARTA_PLIndASJSon();
            ITR6.PARTA_PLIndAS.CreditsToPL = new Creditstopl1JSon();
            ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[0, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome = new Othincome1JSon();
            // Other income lines run from row 2 to row 11, each copied straight to its own field
            // of a new Othincome1JSon.
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[2, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[3, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[4, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[5, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[6, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[7, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[8, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[9, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[10, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[11, 5].Value)));

            // Free-form other income rows are attached only when dtPLIAS_AOI has rows;
            // MiscOthIncome and TotOthIncome at rows 12 and 13 are filled from the grid regardless
            // and are not checked against this list.
            if (dtPLIAS_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls = new System.Collections.Generic.List<Othincome1JSon.OtherIncDtlsJson>();
                int loopTo2 = dtPLIAS_AOI.Rows.Count - 1;
                for (int i = 0; i <= loopTo2; i++)
                {
                    Othincome1JSon.OtherIncDtlsJson dd_special = new Othincome1JSon.OtherIncDtlsJson();
                    dd_special.OthersDesc = dtPLIAS_AOI.Rows[i]["Col1"].ToString();
                    dd_special.OthersAmount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_AOI.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls.Add(dd_special);

                }

            }



            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[12, 5].Value)));
            ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value)));
            // TotCreditsToPL at row 14 closes the credit side, and the debit side starts at the
            // very next row, 15.
            ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[14, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL = new Debitstopl1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt = new Debitplacnt1JSon();

            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[15, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[16, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[17, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[18, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[19, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[20, 5].Value)));
            // Employee compensation fields come from rows 22 to 34, with row 21 not read.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp = new Employeecomp1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[22, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[23, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[24, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[25, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[26, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[27, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[28, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[29, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[30, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[31, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[32, 5].Value)));
            // The flag uses the cell's displayed Text with a binary, case-sensitive comparison:
            // exactly Yes gives Y, exactly No gives N, and anything else, such as an empty cell or
            // lowercase yes, leaves AnyCompPaidToNonRes unassigned.
            if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "Yes", false) == 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            }
            else if (Operators.CompareString(sprIndPL_Sheet1.Cells[33, 5].Text, "No", false) == 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            }
            // The amount is read whatever the flag says, so a No answer with a figure in row 34
            // still carries that figure.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[34, 5].Value)));


            // Insurance fields use rows 36 to 40 after row 35, which is not read; the total at row
            // 40 is copied, not summed.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances = new Insurances1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[36, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[37, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[38, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[39, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[40, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[41, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[42, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[43, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[44, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[45, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[46, 5].Value)));
            // Commission, royalty and professional-fee blocks each take three consecutive rows
            // after one unread row (48 to 50, 52 to 54, 56 to 58), the third row of each being the
            // block total.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new Commissionexpdrdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[48, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[49, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[50, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls = new Royalitydtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[52, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[53, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[54, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new Professionalconstdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[56, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[57, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[58, 5].Value)));
            // Rows 59 to 69 are single expense lines copied one per field, in row order.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[59, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[60, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[61, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[62, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[63, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[64, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[65, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[66, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[67, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[68, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[69, 5].Value)));
            // RatesTaxesPays uses ExciseCustomsVATWithCess, which adds a Cess field at row 74, so
            // from CentralGoodServiceTax on these rows sit one step further from the block start
            // than the matching fields in the trading grid; row 70 is not read.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new Ratestaxespays1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new ExciseCustomsVATWithCess();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[71, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[72, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[73, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[74, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[75, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[76, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[77, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[78, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[79, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[80, 5].Value)));
            // AuditFee at row 81 is the last fixed line before the free-form other expenses.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[81, 5].Value)));
            // The other-expense detail list is built only when dtPLIAS_OthEx has rows, while the
            // aggregate OtherExpenses still comes from grid row 82 and is not derived from this
            // table.
            if (dtPLIAS_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new System.Collections.Generic.List<Debitplacnt1JSon.OtherExpensesDtlsJson>();
                int loopTo3 = dtPLIAS_OthEx.Rows.Count - 1;
                for (int i = 0; i <= loopTo3; i++)
                {
                    Debitplacnt1JSon.OtherExpensesDtlsJson dd_othexp = new Debitplacnt1JSon.OtherExpensesDtlsJson();
                    dd_othexp.ExpenseNature = dtPLIAS_OthEx.Rows[i]["Col1"].ToString();
                    dd_othexp.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_OthEx.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(dd_othexp);


                }


            }


            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[82, 5].Value)));
            // BadDebtDtls is created even when both bad-debt tables are empty, because the totals
            // at rows 83 to 86 are always written into it.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls = new Baddebtdtls1JSon();

            if (dtPLIAS_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new System.Collections.Generic.List<Baddebtdtls1JSon.BadDebtAmtDtlsJson>();
                int loopTo4 = dtPLIAS_BadD.Rows.Count - 1;
                for (int i = 0; i <= loopTo4; i++)
                {
                    Baddebtdtls1JSon.BadDebtAmtDtlsJson dd_baddebt = new Baddebtdtls1JSon.BadDebtAmtDtlsJson();
                    // The identifier in Col1 is upper-cased with Strings.UCase before storing, so
                    // lowercase input reaches the object in capitals; no other check is made on it
                    // here.
                    dd_baddebt.PAN = Strings.UCase(dtPLIAS_BadD.Rows[i]["Col1"].ToString());
                    dd_baddebt.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_BadD.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(dd_baddebt);

                }


            }
            // BadDebtAmtDtlsTotal comes from grid row 83, not from the rows added to the list
            // above.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[83, 5].Value)));

            // Each row of dtPLIAS_OthBadD holds a name in Col1, address parts in Col2 to Col9 and
            // the amount in Col10.
            if (dtPLIAS_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new System.Collections.Generic.List<Baddebtdtls1JSon.OthersPANNotAvlblDtlJson>();
                int loopTo5 = dtPLIAS_OthBadD.Rows.Count - 1;
                for (int i = 0; i <= loopTo5; i++)
                {
                    Baddebtdtls1JSon.OthersPANNotAvlblDtlJson dd_otherNotAval = new Baddebtdtls1JSon.OthersPANNotAvlblDtlJson();
                    dd_otherNotAval.Name = dtPLIAS_OthBadD.Rows[i]["Col1"].ToString();
                    dd_otherNotAval.FlatDoorBlockNumber = dtPLIAS_OthBadD.Rows[i]["Col2"].ToString();
                    // Building name and street are optional: when blank they are left unassigned
                    // rather than set to an empty string, whereas flat number, area, town and
                    // state are always copied, blank or not.
                    if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
                    {
                        dd_otherNotAval.PremisesBuildingName = dtPLIAS_OthBadD.Rows[i]["Col3"].ToString();
                    }
                    if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
                    {
                        dd_otherNotAval.RoadStreetPostOffice = dtPLIAS_OthBadD.Rows[i]["Col4"].ToString();
                    }
                    dd_otherNotAval.AreaLocality = dtPLIAS_OthBadD.Rows[i]["Col5"].ToString();
                    dd_otherNotAval.TownCityDistrict = dtPLIAS_OthBadD.Rows[i]["Col6"].ToString();
                    dd_otherNotAval.StateCode = TPITRMod1.EncodeState(dtPLIAS_OthBadD.Rows[i]["Col7"].ToString());
                    // Text containing a hyphen is split on '-' and the second piece is kept, so
                    // Name-44 gives 44, A-B-C gives B and Name- gives an empty string; text
                    // without a hyphen gets the literal code 91.
                    if (dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                    {
                        dd_otherNotAval.CountryCode = dtPLIAS_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    }
                    else
                    {
                        dd_otherNotAval.CountryCode = "91";
                    }
                    // Only the exact, case-sensitive text FOREIGN takes the first branch, which
                    // stores that text in ZipCode and leaves PinCode unset. Any other value must
                    // be a number, since Conversions.ToLong throws InvalidCastException on blank
                    // or non-numeric text and that ends the whole method.
                    if (Operators.CompareString(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
                    {
                        dd_otherNotAval.ZipCode = dtPLIAS_OthBadD.Rows[i]["Col9"].ToString();
                    }
                    else
                    {
                        dd_otherNotAval.PinCode = Conversions.ToLong(dtPLIAS_OthBadD.Rows[i]["Col9"].ToString());
                    }

                    // The amount uses the same Val and rounding path as the grid cells, so a blank
                    // Col10 gives 0 rather than an error.
                    dd_otherNotAval.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_OthBadD.Rows[i]["Col10"].ToString())));
                    ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(dd_otherNotAval);


                }


            }

            // The bad-debt totals at rows 84 to 86 are copied from the grid and are not recomputed
            // from either table.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[84, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[85, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[86, 5].Value)));
            // Provisions follow at rows 87 and 88, and PBIDTA at row 89 is taken as the grid shows
            // it.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[87, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[88, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[89, 5].Value)));
            // Interest details use rows 91 to 93 after unread row 90, with row 93 feeding
            // InterestExpdr as the block total.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new Interestexpdrtdtls1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[91, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[92, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[93, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[94, 5].Value)));
            // PBT at row 95 is copied, not worked out from PBIDTA, interest and depreciation.
            ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[95, 5].Value)));
            // Tax provisions, profit after tax and the balance brought forward come from rows 96
            // to 100; row 101 is not read.
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr = new Taxprovappr1JSon();
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[96, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[97, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[98, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[99, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[100, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations = new Appropriations1JSon();
            // Appropriation lines convert differently: the Val result is turned into a string and
            // parsed by Conversions.ToLong, which also rounds a fractional value to a whole
            // number, instead of going through Math.Round and Convert.ToInt64.
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[102, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[103, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[104, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[105, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[106, 5].Value)));
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[107, 5].Value)));
            // PartnerAccBalTrf goes back to the Math.Round path and belongs to TaxProvAppr, not to
            // Appropriations.
            ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[108, 5].Value)));


            // Other comprehensive income is split into two blocks, read from rows 110 to 117 and
            // 119 to 125, with rows 109 and 118 not read; row 126 holds the overall total.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc = new OtherComprnsvIncJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL = new ItemsNotReclsfdPnLJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[110, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[111, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[112, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[113, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[114, 5].Value)));
            // Lowercase col1 and col2 still work because DataRow lookup by name falls back to a
            // case-insensitive match, as long as the table has no two columns that differ only in
            // case.
            if (dtPLIAS_ItemsNotRecls.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls = new System.Collections.Generic.List<ItemsNotReclsfdPnLJSon.OtherIncDtlsJson>();
                int loopTo6 = dtPLIAS_ItemsNotRecls.Rows.Count - 1;
                for (int i = 0; i <= loopTo6; i++)
                {
                    ItemsNotReclsfdPnLJSon.OtherIncDtlsJson dd_oitherNot = new ItemsNotReclsfdPnLJSon.OtherIncDtlsJson();
                    dd_oitherNot.OthersDesc = dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
                    dd_oitherNot.OthersAmount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString())));
                    ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls.Add(dd_oitherNot);
                }
            }

            // The block's OthersTotal, tax effect and total at rows 115 to 117 are copied after
            // the detail list and are not derived from it.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[115, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[116, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[117, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL = new ItemsReclsfdPnLJSon();
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[119, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[120, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[121, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[122, 5].Value)));


            // Reclassified items use NatureOfIncome and Amount instead of OthersDesc and
            // OthersAmount, though both lists come from two-column tables.
            if (dtPLIAS_ItemsRecls.Rows.Count > 0)
            {
                ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls = new System.Collections.Generic.List<ItemsReclsfdPnLJSon.OtherIncDtlsJson>();
                int loopTo7 = dtPLIAS_ItemsRecls.Rows.Count - 1;
                for (int i = 0; i <= loopTo7; i++)
                {
                    ItemsReclsfdPnLJSon.OtherIncDtlsJson otherDdReclsfd = new ItemsReclsfdPnLJSon.OtherIncDtlsJson();
                    otherDdReclsfd.NatureOfIncome = dtPLIAS_ItemsRecls.Rows[i]["Col1"].ToString();
                    otherDdReclsfd.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtPLIAS_ItemsRecls.Rows[i]["Col2"].ToString())));
                    ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls.Add(otherDdReclsfd);
                }
            }

            // OthersTotal, the tax effect and the block total come from rows 123 to 125, and
            // TotalComprIncome from row 126 is the last grid value read.
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[123, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[124, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[125, 5].Value)));
            ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprIndPL_Sheet1.Cells[126, 5].Value)));
            this.i = 0;


        }
    }
}
