/*
 * Fills the manufacturing account, trading account and Part A profit-and-loss sections of an ITR6
 * JSON object. It reads three spreadsheet grids on the form, several DataTables of user-entered
 * detail rows and a business-activity grid. Nearly every amount comes from column 6 of a fixed
 * sheet row, parsed with Val and rounded to a whole long, so each field's meaning depends entirely
 * on the row layout of sprManuAc_Sheet1, sprTrading_Sheet1 and sprPLAccount_Sheet1. Subtotals and
 * totals are copied from their own sheet rows rather than recomputed; the goods-carriage totals
 * are the exception and are summed from dtPL_44AE. Detail tables become JSON lists only when they
 * hold rows, and every loop shares the form-level counter i.
 */
namespace ElveTra
{
    public partial class frmITR6_26
    {
        /// <summary>
        /// Builds new ManufacturingAccount, TradingAccount and PARTA_PL objects on ITR6 in that
        /// order, replacing whatever those members held before. ITR6 itself is never reassigned, so
        /// only member changes reach the caller. Calling the method again rebuilds all three
        /// sections from the current state of the sheets and tables.
        /// </summary>
        private void GeneratePARTA_PL(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Part A P&L
            ITR6.ManufacturingAccount = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ManufacturingAccountJSon();
            ITR6.ManufacturingAccount.OpeningInventory = new BriteRex.API21.ITR6_26MainJson.ITRJSon.OpeningInventoryJSon();

            // Conversion.Val reads the leading numeric part of the cell value and gives 0 for
            // empty or non-numeric text. It also stops at a comma, so "1,234" yields 1. Math.Round
            // then rounds halves to the even neighbour: 1234.5 becomes 1234 and 1235.5 becomes
            // 1236. The long cast only drops the zero fraction left after rounding.
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.Purchases = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DirectWages = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value));
            // DirectExpenses is read from row 10, below the three rows (7, 8 and 9) that feed the
            // next three fields. Rows 6 and 11 are not read at all, so inserting or moving rows on
            // this sheet shifts which figure lands in which field.
            ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.CarriageInward = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value));
            // Rows 12 to 17 feed the six factory-overhead lines, row 18 their total and row 19 the
            // total debits of the account. None of these totals is checked against its parts here.
            ITR6.ManufacturingAccount.OpeningInventory.IndirectWages = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value));

            // Row 20 is skipped between the last opening-side figure and the closing-stock rows.
            ITR6.ManufacturingAccount.ClosingStock = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ClosingStockJSon();

            ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value));

            // Cost of goods produced sits directly on ManufacturingAccount, not inside either
            // nested object. Its value is taken from row 24 as entered on the sheet.
            ITR6.ManufacturingAccount.CostOfGoodsPrdcd = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value));

            // Trading-sheet reads start at row 2; rows 0, 1, 7, 22 and 27 are never read in this
            // method.
            ITR6.TradingAccount = new BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon();

            ITR6.TradingAccount.SaleOfGoods = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value));
            ITR6.TradingAccount.SaleOfServices = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value));
            // The list is created only when the table has rows. With an empty table,
            // OtherOperatingRevenueDtls stays unassigned instead of becoming an empty list.
            // Entries are added in table order, with Col1 as the name and Col2 as the amount.
            if (dtPL_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherOperatingRevenueDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson>();

                // i is not declared in this method; it is a field of the form, and every loop
                // below reuses it. Any other code that reads i afterwards sees the value left by
                // the last loop that ran.
                for (i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson OtherOperatingRevenueDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.OtherOperatingRevenueDtlsJson();
                    OtherOperatingRevenueDtls.OperatingRevenueName = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                    // ToString turns a DBNull cell into an empty string, which Val reads as 0. An
                    // entry with a blank amount is therefore still added, with amount 0.
                    OtherOperatingRevenueDtls.OperatingRevenueAmt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_TR_OOR.Rows[i]["Col2"].ToString()));
                    ITR6.TradingAccount.OtherOperatingRevenueDtls.Add(OtherOperatingRevenueDtls);
                }
            }

            // The operating-revenue total comes from sheet row 4. Nothing here compares it with
            // the sum of the list entries added above.
            ITR6.TradingAccount.OperatingRevenueTotal = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            ITR6.TradingAccount.SalesGrossReceiptsTotal = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value));
            ITR6.TradingAccount.GrossRcptFromProfession = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value));

            // Rows 8 to 15 hold the individual duties and taxes on sales, and row 16 holds their
            // total.
            ITR6.TradingAccount.ExciseCustomsVAT = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ExciseCustomsVATJson();

            ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            // Rows 17 to 21 continue in sheet order: revenue from operations, closing finished
            // stock, total credits, opening finished stock and purchases.
            ITR6.TradingAccount.TotRevenueFrmOperations = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value));
            ITR6.TradingAccount.ClsngStckOfFinishedStcks = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            ITR6.TradingAccount.TardingAccTotCred = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value));
            ITR6.TradingAccount.OpngStckOfFinishedStcks = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value));
            ITR6.TradingAccount.Purchases = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value));
            // As on the manufacturing sheet, DirectExpenses comes from a later row (26) than the
            // three fields after it (rows 23, 24 and 25). Row 22 is not read.
            ITR6.TradingAccount.DirectExpenses = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value));
            ITR6.TradingAccount.CarriageInward = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value));
            ITR6.TradingAccount.PowerAndFuel = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value));
            ITR6.TradingAccount.TotOthDirectExpenses = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));

            // Same pattern as the operating-revenue list: the list exists only when dtPL_TR_ODE
            // has rows, and each entry takes Col1 as its nature and Col2 as its amount.
            if (dtPL_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherDirectExpenses = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson>();

                for (i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson OtherDirectExpenses = new BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.OtherDirectExpensesJson();
                    OtherDirectExpenses.NatureOfDirectExpense = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                    OtherDirectExpenses.Amount = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_TR_ODE.Rows[i]["Col2"].ToString()));
                    ITR6.TradingAccount.OtherDirectExpenses.Add(OtherDirectExpenses);
                }
            }

            // The duty block on the debit side uses a different JSON type from the sales-side
            // block at ExciseCustomsVAT. This type adds CustomDuty, CounterVailDuty and SplAddDuty
            // ahead of the shared fields, so its rows run from 28 to 39, with the total in row 39.
            ITR6.TradingAccount.DutyTaxPay = new BriteRex.API21.ITR6_26MainJson.ITRJSon.TradingAccountJSon.DutyTaxPayJSon();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ExciseCustomsVATWithCustomJson();

            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value));

            // Rows 40 to 45 are the last trading-sheet reads: goods cost carried from the
            // manufacturing account, gross profit, and the intraday and future trading turnover
            // and income pairs.
            ITR6.TradingAccount.GoodsCostPrdcdFrmMA = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            ITR6.TradingAccount.GrossProfitFrmBusProf = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value));
            ITR6.TradingAccount.IntradayTradingTurnOver = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[42, 6].Value));
            ITR6.TradingAccount.IntradayTradingIncome = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value));
            ITR6.TradingAccount.TurnoverFutureTrd = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[44, 6].Value));
            ITR6.TradingAccount.IncomeFutureTrd = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprTrading_Sheet1.Cells[45, 6].Value));

            // From here on every read except the 44AE table uses the profit-and-loss sheet. Rows 0
            // to 108 hold the account itself, and rows 109 to 128 hold the presumptive-income and
            // no-books figures handled at the end.
            ITR6.PARTA_PL = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon();

            // col holds the value column 6 and is used only by the six appropriation reads. Every
            // other read writes 6 literally, so moving the value column means changing both.
            int col = 6;

            ITR6.PARTA_PL.CreditsToPL = new BriteRex.API21.ITR6_26MainJson.ITRJSon.CreditsToPLJSon();

            // Gross profit comes from row 0, and the other-income lines from rows 2 to 11; row 1
            // is not read.
            ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome = new BriteRex.API21.ITR6_26MainJson.ITRJSon.OthIncomeJSon();
            ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value));

            // Rows of dtPL_AOI are split three ways. Two fixed captions go to dedicated fields and
            // every other row becomes an OtherIncDtls entry. The list is created whenever the
            // table has rows, even if every row is routed to a dedicated field and the list ends
            // up empty.
            if (dtPL_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson>();

                for (i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
                {
                    // The caption must match exactly, including case and spacing, or the row falls
                    // through to the generic list. If several rows carry this caption, each
                    // overwrites LiabilityWrittenBack, so the last one wins.
                    if (dtPL_AOI.Rows[i]["Col1"].ToString() == "Liabilities written back")
                    {
                        ITR6.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString()));
                        continue;
                    }

                    // Same rule as the caption above: an exact match sets AmtofInterest, later
                    // duplicates overwrite earlier ones, and continue keeps the row out of the
                    // generic list.
                    if (dtPL_AOI.Rows[i]["Col1"].ToString() == "Amount of interest due or received from partnership firm")
                    {
                        ITR6.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString()));
                        continue;
                    }

                    // Any row not caught by the two captions is added with its caption as
                    // NatureOfIncome and its Col2 value, parsed with Val, as the amount.
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson OtherIncDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.OthIncomeJSon.OtherIncDtlsJson();

                    OtherIncDtls.NatureOfIncome = dtPL_AOI.Rows[i]["Col1"].ToString();
                    OtherIncDtls.Amount = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString()));

                    ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls.Add(OtherIncDtls);
                }
            }

            // Misc income and both totals come from sheet rows 12 to 14, independent of the detail
            // rows just processed.
            ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));
            ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value));
            // Debit-side reads resume at row 15: rows 15 to 20 are single expense lines, and row
            // 21 is skipped before the employee-compensation rows 22 to 32.
            ITR6.PARTA_PL.DebitsToPL = new BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitsToPLJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt = new BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp = new BriteRex.API21.ITR6_26MainJson.ITRJSon.EmployeeCompJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));
            // Row 32 supplies the employee-compensation total as entered, not a sum of rows 22 to
            // 31.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value));

            // This uses the cell's display Text, not its Value, and compares it exactly. "Yes"
            // gives "Y", "No" gives "N", and any other text, including blank, leaves
            // AnyCompPaidToNonRes unassigned. The amount on row 34 is read whatever the answer.
            if (sprPLAccount_Sheet1.Cells[33, 6].Text == "Yes")
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            }
            else if (sprPLAccount_Sheet1.Cells[33, 6].Text == "No")
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            }

            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[34, 6].Value));
            // Row 35 is skipped; rows 36 to 39 are the four insurance kinds and row 40 their
            // total.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances = new BriteRex.API21.ITR6_26MainJson.ITRJSon.InsurancesJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value));
            // Rows 41 to 46 are single expense lines placed directly on DebitPlAcnt.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value));
            // Commission, royalty and professional fees share one shape: NonResOtherCompany,
            // Others and Total on three consecutive rows (48–50, 52–54, 56–58). Rows 47, 51 and 55
            // are not read.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.CommissionExpdrDtlsJSo();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.RoyalityDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ProfessionalConstDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value));
            // Rows 59 to 69 are single expense lines in sheet order, ending with Donation.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value));
            // This duty block uses a type with a Cess field, read from row 74 between VAT and
            // central GST. As a result, the GST rows here sit one lower than in the trading-sheet
            // blocks. Row 70 is not read, and the block total comes from row 80.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new BriteRex.API21.ITR6_26MainJson.ITRJSon.RatesTaxesPaysJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ExciseCustomsVATWithCess();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value));
            // Audit fee comes from row 81, just below the duty-block total.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value));

            // The other-expenses list follows the same empty-table rule as the earlier lists.
            // OtherExpenses on row 82 is read afterwards whether or not the list was built.
            if (dtPL_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson>();

                for (i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson OtherExpensesDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.OtherExpensesDtlsJson();
                    OtherExpensesDtls.ExpenseNature = dtPL_OthEx.Rows[i]["Col1"].ToString();
                    OtherExpensesDtls.Amount = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_OthEx.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(OtherExpensesDtls);
                }
            }

            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value));
            // BadDebtDtls is always created, even when both bad-debt tables are empty, so its
            // totals from rows 83 to 86 are always filled. Only the two detail lists inside it
            // depend on table contents.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon();

            if (dtPL_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson>();

                for (i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson BadDebtAmtDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson();
                    // UCase upper-cases the identifier text from Col1, so "ab12" is stored as
                    // "AB12". The amount comes from Col2 via Val.
                    BadDebtAmtDtls.PAN = Microsoft.VisualBasic.Strings.UCase(dtPL_BadD.Rows[i]["Col1"].ToString());
                    BadDebtAmtDtls.Amount = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_BadD.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(BadDebtAmtDtls);
                }
            }

            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value));

            // Each dtPL_OthBadD row carries ten columns: name, four address parts, town, state,
            // country, postal code and amount, in Col1 to Col10 order.
            if (dtPL_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson>();

                for (i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson OthersPANNotAvlblDtl = new BriteRex.API21.ITR6_26MainJson.ITRJSon.DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson();
                    OthersPANNotAvlblDtl.Name = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                    OthersPANNotAvlblDtl.FlatDoorBlockNumber = dtPL_OthBadD.Rows[i]["Col2"].ToString();

                    // Col3 and Col4 are assigned only when non-empty; otherwise those two
                    // properties keep whatever default the JSON type gives them.
                    if (dtPL_OthBadD.Rows[i]["Col3"].ToString() != "")
                    {
                        OthersPANNotAvlblDtl.PremisesBuildingName = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                    }

                    if (dtPL_OthBadD.Rows[i]["Col4"].ToString() != "")
                    {
                        OthersPANNotAvlblDtl.RoadStreetPostOffice = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                    }

                    OthersPANNotAvlblDtl.AreaLocality = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                    OthersPANNotAvlblDtl.TownCityDistrict = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                    // The state text in Col7 is passed through TPITRMod1.EncodeState, and its
                    // result is stored as StateCode.
                    OthersPANNotAvlblDtl.StateCode = TPITRMod1.EncodeState(dtPL_OthBadD.Rows[i]["Col7"].ToString());

                    // When Col8 contains a hyphen, the text is split on every hyphen and only the
                    // second piece is kept, so "AB-12-CD" gives "12". Text without a hyphen,
                    // including blank, gets the fixed value "91".
                    if (dtPL_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                    {
                        string[] colCountryCode = dtPL_OthBadD.Rows[i]["Col8"].ToString().Split('-');
                        OthersPANNotAvlblDtl.CountryCode = colCountryCode[1];
                    }
                    else
                    {
                        OthersPANNotAvlblDtl.CountryCode = "91";
                    }

                    // Only the exact text "FOREIGN" in Col9 takes the ZipCode branch, and that
                    // text itself is stored as ZipCode. Any other value is parsed with Val into
                    // PinCode: "123456" gives 123456 and blank gives 0.
                    if (dtPL_OthBadD.Rows[i]["Col9"].ToString() == "FOREIGN")
                    {
                        OthersPANNotAvlblDtl.ZipCode = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                    }
                    else
                    {
                        OthersPANNotAvlblDtl.PinCode = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_OthBadD.Rows[i]["Col9"].ToString()));
                    }

                    // Col10 is the amount; it is parsed with Val like every other table amount
                    // here.
                    OthersPANNotAvlblDtl.Amount = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(dtPL_OthBadD.Rows[i]["Col10"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(OthersPANNotAvlblDtl);
                }
            }

            // The total for entries without PAN and the next two figures come from rows 84 to 86.
            // They do not depend on the entries just added.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value));
            // Rows 87 to 89 give the two provision lines and PBIDTA. Row 90 is skipped before the
            // interest block on rows 91 to 93.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new BriteRex.API21.ITR6_26MainJson.ITRJSon.InterestExpdrtDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value));
            // Depreciation comes from row 94 and PBT from row 95. Neither is derived from PBIDTA
            // or interest here.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value));
            // Tax provisions and amounts available for appropriation occupy rows 96 to 100. Row
            // 101 is skipped before the appropriations on rows 102 to 107.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr = new BriteRex.API21.ITR6_26MainJson.ITRJSon.TaxProvApprJSon();
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations = new BriteRex.API21.ITR6_26MainJson.ITRJSon.AppropriationsJSon();
            // These six reads take a different route: Val gives a double, which is formatted as a
            // string and then parsed by Conversions.ToLong. That parse also rounds halves to even,
            // so 2.5 becomes "2.5" and then 2, matching the Math.Round path for ordinary amounts.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[102, col].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[103, col].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[104, col].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[105, col].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[106, col].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[107, col].Value)));
            // Row 108 holds the balance transferred to partners' accounts.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[108, 6].Value));

            // Both accumulators start at zero. If dtPL_44AE has no rows, the two 44AE totals below
            // come out as 0, and TotalPrsumptvIncUs44E becomes the negated text-box value.
            double PreSumIncUs44AE = 0d;
            short PreNumMonthUs44AE = 0;

            // The 44AE business list is built only when row 109 is nonzero. Otherwise NatOfBus44AE
            // stays unassigned, although the goods table below is still processed.
            if (Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) != 0d)
            {
                ITR6.PARTA_PL.NatOfBus44AE = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson>();

                // Only the first NonEmptyRowCount rows of the business-activity grid are scanned.
                // A row is taken only when column 4 shows exactly "44AE", and its code and name
                // come from columns 0 and 1.
                for (i = 0; i <= sprBusinessActivity_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    if (sprBusinessActivity_Sheet1.Cells[i, 4].Text == "44AE")
                    {
                        BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson NatOfBus44AE = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NatOfBus44AEJson();

                        NatOfBus44AE.CodeAE = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                        NatOfBus44AE.NameOfBusiness = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                        // Columns 2 and 3 are joined with a space and trimmed, so "Haulage" with
                        // an empty column 3 becomes "Haulage" without a trailing space.
                        NatOfBus44AE.Description = Microsoft.VisualBasic.Strings.Trim(sprBusinessActivity_Sheet1.Cells[i, 2].Text + " " + sprBusinessActivity_Sheet1.Cells[i, 3].Text);

                        ITR6.PARTA_PL.NatOfBus44AE.Add(NatOfBus44AE);
                    }
                }
            }

            // When dtPL_44AE is empty the loop below never runs, so i stays at 0.
            i = 0;

            // Each dtPL_44AE row becomes one goods-carriage entry and also feeds the running
            // income and month totals.
            if (dtPL_44AE.Rows.Count > 0)
            {
                ITR6.PARTA_PL.GoodsDtlsUs44AE = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson>();

                for (i = 0; i <= dtPL_44AE.Rows.Count - 1; i++)
                {
                    BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson GoodsDtlsUs44AE = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.GoodsDtlsUs44AEJson();

                    GoodsDtlsUs44AE.RegNumberGoodsCarriage = dtPL_44AE.Rows[i]["Col1"].ToString();
                    GoodsDtlsUs44AE.OwnedLeasedHiredFlag = dtPL_44AE.Rows[i]["Col2"].ToString();
                    // Unlike Val, Conversions.ToLong raises an InvalidCastException on empty or
                    // non-numeric text instead of returning zero. A blank tonnage, holding period
                    // or income cell in this table therefore stops the method here.
                    GoodsDtlsUs44AE.TonnageCapacity = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(dtPL_44AE.Rows[i]["Col3"].ToString());
                    GoodsDtlsUs44AE.HoldingPeriod = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(dtPL_44AE.Rows[i]["Col4"].ToString());
                    GoodsDtlsUs44AE.PresumptiveIncome = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(dtPL_44AE.Rows[i]["Col5"].ToString());

                    // The sum uses Val on the raw Col5 text, while each entry was parsed with
                    // ToLong, so per-row rounding and the total can differ. For example, "100.5"
                    // and "200.5" are stored as 100 and 200, but their sum is 301.0, which rounds
                    // to 301.
                    PreSumIncUs44AE += Microsoft.VisualBasic.Conversion.Val(dtPL_44AE.Rows[i]["Col5"].ToString());
                    // Months are added one row at a time and rounded back into a short after each
                    // addition. Rows of 12 and 6.5 give 12, then 18.5 rounded to even, which is
                    // 18.
                    PreNumMonthUs44AE = (short)System.Math.Round(PreNumMonthUs44AE + Microsoft.VisualBasic.Conversion.Val(dtPL_44AE.Rows[i]["Col4"].ToString()));
                    ITR6.PARTA_PL.GoodsDtlsUs44AE.Add(GoodsDtlsUs44AE);
                }
            }

            // The month count goes through its string form and back to long. The value is
            // unchanged.
            ITR6.PARTA_PL.TotalNumOfMonths = Microsoft.VisualBasic.CompilerServices.Conversions.ToLong(PreNumMonthUs44AE.ToString());
            ITR6.PARTA_PL.TotalPrsumptvIncUs44EGoods = (long)System.Math.Round(PreSumIncUs44AE);
            // The text-box amount is taken off the summed presumptive income. With 90000 summed
            // and "15000" in txtSalRemrtnToPartnerFirm, the result is 75000; a blank box subtracts
            // 0.
            ITR6.PARTA_PL.TotalPrsumptvIncUs44E = (long)System.Math.Round(PreSumIncUs44AE - Microsoft.VisualBasic.Conversion.Val(txtSalRemrtnToPartnerFirm.Text));

            // The non-short-circuit | evaluates both totals. The seven section entries are
            // produced when either the gross-receipt total (row 119) or the net-profit total (row
            // 128) is nonzero, and they are all added together, including sections whose own rows
            // are zero.
            if (Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value) != 0d | Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) != 0d)
            {
                ITR6.PARTA_PL.NoBooksOfAccPLDetails = new System.Collections.Generic.List<BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson>();
                BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                // Each section's gross receipt comes from row 111 + k and its net profit from row
                // 120 + k, where k runs from 0 to 6 in the order listed. For example, "44BBA" is k
                // = 2 and reads rows 113 and 122.
                NoBooksOfAccPLDetails.Section = "44B";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                // Each section reuses the same variable, but a new object is created before every
                // Add. Without that step, all seven list entries would point at one object holding
                // the last section's values.
                NoBooksOfAccPLDetails.Section = "44BB";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[112, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetails.Section = "44BBA";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetails.Section = "44BBB";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetails.Section = "44BBC";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetails.Section = "44BBD";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetails.Section = "44D";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[126, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
                NoBooksOfAccPLDetails = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                // "10TIA" is the seventh and last entry, with k = 6, so it reads rows 118 and 127.
                NoBooksOfAccPLDetails.Section = "10TIA";
                NoBooksOfAccPLDetails.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value));
                NoBooksOfAccPLDetails.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[127, 6].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetails);
            }

            // The no-books totals object is always created from rows 119 and 128, even when the
            // section list above was skipped. In that case both of its figures are 0.
            ITR6.PARTA_PL.NoBooksOfAccPL = new BriteRex.API21.ITR6_26MainJson.ITRJSon.PARTA_PLJSon.NoBooksOfAccPLJson();
            ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value));
            ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit = (long)System.Math.Round(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value));
        }
    }
}
