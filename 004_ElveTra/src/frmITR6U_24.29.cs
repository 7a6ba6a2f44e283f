/*
 * Copies manufacturing, trading and profit-and-loss figures from the form's grid sheets and row
 * tables into the nested ITR6 result object. GeneratePARTA_PL reads fixed cells from column 6 of
 * three sheets and turns each value into a whole number with Conversion.Val followed by
 * Math.Round. For every row table that holds rows, it builds a list of detail objects. It then
 * derives presumptive-income totals from the goods-carriage table and the business-activity sheet,
 * and fills the no-books-of-account section. The loop counter i is a member of the form rather
 * than a local, so this method shares it with other code of the form.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills three sections of ITR6 in a fixed order: manufacturing account, trading account,
        /// then PARTA_PL. Each section object is created new here, so anything those sections held
        /// before the call is replaced, while other parts of ITR6 are left as they were. Cell reads
        /// follow one pattern: Val parses the leading number of the value, giving 0 for empty or
        /// non-numeric text, and Math.Round uses banker's rounding before the cast to long, so 2.5
        /// becomes 2 and 3.5 becomes 4.
        /// </summary>
        private void GeneratePARTA_PL(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Running sum of Col5 of dtPL_44AE, kept as a double so fractions survive until the
            // single rounding at the end.
            double TotalPresumptive44AE;
            // Running sum of the holding periods in Col4 of dtPL_44AE; being a short, the sum has
            // to stay within 32767.
            short TotalMonths44AE;

            // PARTA_PL Profit And Loss Account
            ITR6.ManufacturingAccount = new ManufacturingAccountJSon();
            // Every manufacturing figure comes from column 6 of sprManuAc_Sheet1, one sheet row
            // per field; rows 0, 6, 11 and 20 are not read by this method.
            ITR6.ManufacturingAccount.OpeningInventory = new OpeningInventoryJSon();
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value));
            // The inventory total is copied as entered, not summed from rows 1 and 2, so keeping
            // it consistent with its parts is left to the sheet.
            ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.Purchases = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DirectWages = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value));
            // Row 10 feeds DirectExpenses even though the next three fields come from rows 7 to 9;
            // the row index, not the order of the statements, decides which cell goes to which
            // field.
            ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.CarriageInward = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.IndirectWages = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value));
            ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value));
            // Closing stock takes rows 21 to 23 of the same column, and row 24 gives the cost of
            // goods produced; like the other totals, these are copied, not computed.
            ITR6.ManufacturingAccount.ClosingStock = new ClosingStockJSon();
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value));
            ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value));
            ITR6.ManufacturingAccount.CostOfGoodsPrdcd = (long)Math.Round(Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value));
            // Trading-account fields use the same column-6 pattern on sprTrading_Sheet1, starting
            // at row 2; rows 0, 1, 7, 22 and 27 of that sheet are not read.
            ITR6.TradingAccount = new TradingAccountJSon();
            ITR6.TradingAccount.SaleOfGoods = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value));
            ITR6.TradingAccount.SaleOfServices = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value));
            // The list is created only when the table has rows, so with an empty table
            // OtherOperatingRevenueDtls keeps whatever default the new TradingAccountJSon gives
            // it, instead of becoming an empty list.
            if (dtPL_TR_OOR.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherOperatingRevenueDtls = new List<TradingAccountJSon.OtherOperatingRevenueDtlsJson>();
                var loopTo = dtPL_TR_OOR.Rows.Count - 1;
                // The counter is the form member i, so this loop overwrites whatever i held, and
                // afterwards i equals the row count.
                for (i = 0; i <= loopTo; i++)
                {
                    var OtherOperatingRevenueDtlsItem = new TradingAccountJSon.OtherOperatingRevenueDtlsJson();
                    // Col1 becomes the revenue name and Col2 the amount; a DBNull cell turns into
                    // an empty string through ToString, which Val then reads as 0.
                    OtherOperatingRevenueDtlsItem.OperatingRevenueName = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                    // Val reads only the leading number, so a Col2 text of "1500.6 Rs" gives
                    // 1500.6, which rounds to 1501.
                    OtherOperatingRevenueDtlsItem.OperatingRevenueAmt = (long)Math.Round(Conversion.Val(dtPL_TR_OOR.Rows[i]["Col2"].ToString()));
                    ITR6.TradingAccount.OtherOperatingRevenueDtls.Add(OtherOperatingRevenueDtlsItem);
                }
            }

            // Row 4 holds the operating-revenue total and row 5 the gross-receipts total; neither
            // is checked against the list just built.
            ITR6.TradingAccount.OperatingRevenueTotal = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            ITR6.TradingAccount.SalesGrossReceiptsTotal = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value));
            ITR6.TradingAccount.GrossRcptFromProfession = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value));
            // Rows 8 to 15 fill the individual duty and tax amounts, and row 16 fills their stored
            // total.
            ITR6.TradingAccount.ExciseCustomsVAT = new ExciseCustomsVATJson();
            ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            ITR6.TradingAccount.TotRevenueFrmOperations = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value));
            ITR6.TradingAccount.ClsngStckOfFinishedStcks = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            ITR6.TradingAccount.TardingAccTotCred = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value));
            ITR6.TradingAccount.OpngStckOfFinishedStcks = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value));
            ITR6.TradingAccount.Purchases = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value));
            // Row 26 goes to DirectExpenses while rows 23 to 25 follow it in the code, the same
            // arrangement as row 10 on the manufacturing sheet.
            ITR6.TradingAccount.DirectExpenses = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value));
            ITR6.TradingAccount.CarriageInward = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value));
            ITR6.TradingAccount.PowerAndFuel = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value));
            ITR6.TradingAccount.TotOthDirectExpenses = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            // The same create-only-when-rows rule as the operating-revenue list applies, here over
            // dtPL_TR_ODE, with Col1 as the nature and Col2 as the amount.
            if (dtPL_TR_ODE.Rows.Count > 0)
            {
                ITR6.TradingAccount.OtherDirectExpenses = new List<TradingAccountJSon.OtherDirectExpensesJson>();
                var loopTo1 = dtPL_TR_ODE.Rows.Count - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var OtherDirectExpensesItem = new TradingAccountJSon.OtherDirectExpensesJson();
                    OtherDirectExpensesItem.NatureOfDirectExpense = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                    OtherDirectExpensesItem.Amount = (long)Math.Round(Conversion.Val(dtPL_TR_ODE.Rows[i]["Col2"].ToString()));
                    ITR6.TradingAccount.OtherDirectExpenses.Add(OtherDirectExpensesItem);
                }
            }

            // DutyTaxPay uses the ExciseCustomsVATWithCustomJson variant, which has three more
            // fields than the one above (customs, countervailing and special additional duty); its
            // values come from rows 28 to 39.
            ITR6.TradingAccount.DutyTaxPay = new TradingAccountJSon.DutyTaxPayJSon();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT = new ExciseCustomsVATWithCustomJson();
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value));
            // Rows 40 to 43 finish the trading account; the gross profit in row 41 is a separate
            // cell from row 0 of the P&L sheet, which feeds GrossProfitTrnsfFrmTrdAcc, and the two
            // are copied independently.
            ITR6.TradingAccount.GoodsCostPrdcdFrmMA = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            ITR6.TradingAccount.GrossProfitFrmBusProf = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value));
            ITR6.TradingAccount.IntradayTradingTurnOver = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[42, 6].Value));
            ITR6.TradingAccount.IntradayTradingIncome = (long)Math.Round(Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value));
            // From here on, every sheet read uses sprPLAccount_Sheet1 and the column held in a,
            // and PARTA_PL is rebuilt from scratch.
            ITR6.PARTA_PL = new PARTA_PLJSon();
            // a is the column index for every P&L cell read below; changing it moves all of those
            // reads to another column at once.
            int a = 6;
            ITR6.PARTA_PL.CreditsToPL = new CreditsToPLJSon();
            // Row 0 is read, then row 1 is skipped, and the other-income fields start at row 2.
            ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[0, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome = new OthIncomeJSon();
            ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[2, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[3, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[4, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[5, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[6, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[7, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[8, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[9, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[10, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[11, a].Value));
            // Additional income lines from dtPL_AOI are added between the fixed income rows and
            // MiscOthIncome, under the same create-only-when-rows rule.
            if (dtPL_AOI.Rows.Count > 0)
            {
                ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls = new List<OthIncomeJSon.OtherIncDtlsJson>();
                var loopTo2 = dtPL_AOI.Rows.Count - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var OtherIncDtlsItem = new OthIncomeJSon.OtherIncDtlsJson();
                    OtherIncDtlsItem.NatureOfIncome = dtPL_AOI.Rows[i]["Col1"].ToString();
                    OtherIncDtlsItem.Amount = (long)Math.Round(Conversion.Val(dtPL_AOI.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls.Add(OtherIncDtlsItem);
                }
            }

            // Rows 12 and 13 are read after the list is built, but the list does not affect them;
            // the total in row 13 is copied, not recomputed from the lines.
            ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[12, a].Value));
            ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[13, a].Value));
            // Row 14 closes the credits side, and the debits start at row 15 with no unread row
            // between them.
            ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[14, a].Value));
            ITR6.PARTA_PL.DebitsToPL = new DebitsToPLJSon();
            // DebitPlAcnt holds every expense line up to PBT; rows 15 to 20 fill its first plain
            // fields.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt = new DebitPlAcntJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[15, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[16, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[17, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[18, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[19, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[20, a].Value));
            // Employee compensation spans rows 22 to 32, and row 21 is not read.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp = new EmployeeCompJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[22, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[23, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[24, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[25, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[26, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[27, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[28, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[29, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[30, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[31, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[32, a].Value));
            // The false argument makes the comparison binary and case-sensitive, and it uses the
            // cell's displayed Text rather than its Value. Only the exact texts Yes and No are
            // mapped; any other text, including an empty cell, leaves AnyCompPaidToNonRes unset.
            if (Operators.CompareString(sprPLAccount_Sheet1.Cells[33, a].Text, "Yes", false) == 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "Y";
            }
            else if (Operators.CompareString(sprPLAccount_Sheet1.Cells[33, a].Text, "No", false) == 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes = "N";
            }

            // The amount in row 34 is read whatever the Yes/No answer above is.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[34, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances = new InsurancesJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[36, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[37, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[38, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[39, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[40, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[41, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[42, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[43, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[44, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[45, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[46, a].Value));
            // Commission, royalty and professional fees each follow a three-row pattern of
            // non-resident amount, others and total: rows 48 to 50, 52 to 54 and 56 to 58, with
            // rows 47, 51 and 55 unread.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls = new CommissionExpdrDtlsJSo();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[48, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[49, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[50, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls = new RoyalityDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[52, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[53, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[54, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls = new ProfessionalConstDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[56, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[57, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[58, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[59, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[60, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[61, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[62, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[63, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[64, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[65, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[66, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[67, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[68, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[69, a].Value));
            // Rates and taxes use the ExciseCustomsVATWithCess variant, whose extra Cess field
            // takes row 74 and pushes the GST rows down to 75 to 78.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays = new RatesTaxesPaysJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT = new ExciseCustomsVATWithCess();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[71, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[72, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[73, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[74, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[75, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[76, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[77, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[78, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[79, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[80, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[81, a].Value));
            // Itemised other expenses come from dtPL_OthEx, with Col1 as the nature and Col2 as
            // the amount.
            if (dtPL_OthEx.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls = new List<DebitPlAcntJSon.OtherExpensesDtlsJson>();
                var loopTo3 = dtPL_OthEx.Rows.Count - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var OtherExpensesDtlsItem = new DebitPlAcntJSon.OtherExpensesDtlsJson();
                    OtherExpensesDtlsItem.ExpenseNature = dtPL_OthEx.Rows[i]["Col1"].ToString();
                    OtherExpensesDtlsItem.Amount = (long)Math.Round(Conversion.Val(dtPL_OthEx.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.Add(OtherExpensesDtlsItem);
                }
            }

            // Row 82 is copied as the OtherExpenses figure as stored, independent of the itemised
            // list above.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[82, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls = new DebitPlAcntJSon.BadDebtDtlsJSon();
            // BadDebtDtls is created before this check, so it exists even when both bad-debt
            // tables are empty, and the totals below always have an object to go into.
            if (dtPL_BadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls = new List<DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson>();
                var loopTo4 = dtPL_BadD.Rows.Count - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var BadDebtAmtDtlsItem = new DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson();
                    // Strings.UCase upper-cases the PAN, so text typed as abcde1234f is written as
                    // ABCDE1234F; no other check is made on it.
                    BadDebtAmtDtlsItem.PAN = Strings.UCase(dtPL_BadD.Rows[i]["Col1"].ToString());
                    BadDebtAmtDtlsItem.Amount = (long)Math.Round(Conversion.Val(dtPL_BadD.Rows[i]["Col2"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.Add(BadDebtAmtDtlsItem);
                }
            }

            // Row 83 holds the stored total for bad debts listed with a PAN.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[83, a].Value));
            // Each row of dtPL_OthBadD carries a name, an address and an amount across Col1 to
            // Col10, in place of a PAN.
            if (dtPL_OthBadD.Rows.Count > 0)
            {
                ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl = new List<DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson>();
                var loopTo5 = dtPL_OthBadD.Rows.Count - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var OthersPANNotAvlblDtlItem = new DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson();
                    OthersPANNotAvlblDtlItem.Name = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                    OthersPANNotAvlblDtlItem.FlatDoorBlockNumber = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                    // Premises and street are optional: each is set only when its cell text is not
                    // empty, so a blank cell leaves the field unset rather than writing an empty
                    // string.
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col3"].ToString(), "", false) != 0)
                        OthersPANNotAvlblDtlItem.PremisesBuildingName = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col4"].ToString(), "", false) != 0)
                        OthersPANNotAvlblDtlItem.RoadStreetPostOffice = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                    OthersPANNotAvlblDtlItem.AreaLocality = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                    OthersPANNotAvlblDtlItem.TownCityDistrict = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                    // The state cell text is passed to TPITRMod1.EncodeState, and the result is
                    // used as the state code.
                    OthersPANNotAvlblDtlItem.StateCode = TPITRMod1.EncodeState(dtPL_OthBadD.Rows[i]["Col7"].ToString());
                    // When Col8 contains a hyphen, the piece after the first hyphen becomes the
                    // country code, so "X-12" gives "12", and with two hyphens only the middle
                    // piece is kept.
                    if (dtPL_OthBadD.Rows[i]["Col8"].ToString().Contains("-"))
                    {
                        OthersPANNotAvlblDtlItem.CountryCode = dtPL_OthBadD.Rows[i]["Col8"].ToString().Split('-')[1];
                    }
                    else
                    {
                        // Without a hyphen in Col8, the country code falls back to 91.
                        OthersPANNotAvlblDtlItem.CountryCode = "91";
                    }

                    // Only the exact, case-sensitive text FOREIGN selects ZipCode, which then
                    // receives that same text while PinCode stays unset. Any other text goes
                    // through Val into PinCode, so an empty cell gives 0.
                    if (Operators.CompareString(dtPL_OthBadD.Rows[i]["Col9"].ToString(), "FOREIGN", false) == 0)
                    {
                        OthersPANNotAvlblDtlItem.ZipCode = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                    }
                    else
                    {
                        OthersPANNotAvlblDtlItem.PinCode = (long)Math.Round(Conversion.Val(dtPL_OthBadD.Rows[i]["Col9"].ToString()));
                    }

                    // Col10 is the amount for the entry; apart from the PIN, the columns before it
                    // are stored as text.
                    OthersPANNotAvlblDtlItem.Amount = (long)Math.Round(Conversion.Val(dtPL_OthBadD.Rows[i]["Col10"].ToString()));
                    ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.Add(OthersPANNotAvlblDtlItem);
                }
            }

            // Row 84 is the stored total for entries without a PAN, row 85 the figure for small
            // amounts, and row 86 the overall bad-debt amount; all three are copied, not summed.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtlTotal = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[84, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[85, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[86, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[87, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[88, a].Value));
            // PBIDTA in row 89, like PBT in row 95, is copied as entered on the sheet and is not
            // derived from the expense rows above.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[89, a].Value));
            // Interest follows the same three-row pattern of non-resident amount, others and
            // total, in rows 91 to 93, with row 90 unread.
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls = new InterestExpdrtDtlsJSon();
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[91, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[92, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[93, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[94, a].Value));
            ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[95, a].Value));
            // Tax provisions and the appropriation figures continue from row 96 in the same
            // column.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr = new TaxProvApprJSon();
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[96, a].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[97, a].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[98, a].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[99, a].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[100, a].Value));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations = new AppropriationsJSon();
            // These six appropriation fields go through Conversions.ToString and then
            // Conversions.ToLong instead of Math.Round, so Val's double becomes text and is parsed
            // back; a whole number such as 2500 comes through unchanged. Row 101 is not read.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[102, a].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[103, a].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, a].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[105, a].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[106, a].Value)));
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[107, a].Value)));
            // Row 108 ends the appropriation block and is the last row of the accounts proper.
            ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[108, a].Value));
            // Both totals are reset before the 44AE handling, so they reflect only dtPL_44AE; with
            // an empty table they stay 0 and the three totals below are written as 0.
            TotalPresumptive44AE = 0.0d;
            TotalMonths44AE = 0;
            // Row 109 only acts as a switch: any nonzero value, positive or negative, turns on the
            // list of 44AE business entries, and its amount is never copied.
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, a].Value) != 0.0d)
            {
                ITR6.PARTA_PL.NatOfBus44AE = new List<PARTA_PLJSon.NatOfBus44AEJson>();
                // NonEmptyRowCount bounds the scan, so rows past that count are not visited. The
                // list is created even if no row matches, in which case it stays empty.
                var loopTo6 = sprBusinessActivity_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo6; i++)
                {
                    // Column 4 must read exactly 44AE, with matching case, for the activity row to
                    // be included.
                    if (Operators.CompareString(sprBusinessActivity_Sheet1.Cells[i, 4].Text, "44AE", false) == 0)
                    {
                        {
                            // Each match gets a new object, so the list holds a separate entry per
                            // matching row.
                            var withBlock = new PARTA_PLJSon.NatOfBus44AEJson();
                            withBlock.CodeAE = sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                            withBlock.NameOfBusiness = sprBusinessActivity_Sheet1.Cells[i, 1].Text;
                            // Columns 2 and 3 are joined with a space and trimmed, so an empty
                            // column 3 leaves just column 2: "Hauling" and "" give "Hauling".
                            withBlock.Description = Strings.Trim(sprBusinessActivity_Sheet1.Cells[i, 2].Text + " " + sprBusinessActivity_Sheet1.Cells[i, 3].Text);
                            ITR6.PARTA_PL.NatOfBus44AE.Add(withBlock);
                        }
                    }
                }
            }

            // i is set to 0 here; if dtPL_44AE has rows, the loop below takes over the counter and
            // leaves it at the row count, otherwise i stays 0.
            i = 0;
            if (dtPL_44AE.Rows.Count > 0)
            {
                ITR6.PARTA_PL.GoodsDtlsUs44AE = new List<PARTA_PLJSon.GoodsDtlsUs44AEJson>();
                var loopTo7 = dtPL_44AE.Rows.Count - 1;
                for (i = 0; i <= loopTo7; i++)
                {
                    var GoodsDtlsUs44AEItem = new PARTA_PLJSon.GoodsDtlsUs44AEJson();
                    GoodsDtlsUs44AEItem.RegNumberGoodsCarriage = dtPL_44AE.Rows[i]["Col1"].ToString();
                    GoodsDtlsUs44AEItem.OwnedLeasedHiredFlag = dtPL_44AE.Rows[i]["Col2"].ToString();
                    // Conversions.ToLong parses the text directly, unlike Val elsewhere, so an
                    // empty or non-numeric Col3, Col4 or Col5 raises an exception out of this
                    // method instead of giving 0.
                    GoodsDtlsUs44AEItem.TonnageCapacity = Conversions.ToLong(dtPL_44AE.Rows[i]["Col3"].ToString());
                    GoodsDtlsUs44AEItem.HoldingPeriod = Conversions.ToLong(dtPL_44AE.Rows[i]["Col4"].ToString());
                    GoodsDtlsUs44AEItem.PresumptiveIncome = Conversions.ToLong(dtPL_44AE.Rows[i]["Col5"].ToString());
                    // The totals use Val on the same cells and keep fractions: Col5 values 1000.4
                    // and 500.4 give items of 1000 and 500 but a running total of 1500.8, which
                    // later rounds to 1501.
                    TotalPresumptive44AE += Conversion.Val(dtPL_44AE.Rows[i]["Col5"].ToString());
                    // Months are rounded after each addition, so Col4 values of 12 and 6 give a
                    // total of 18.
                    TotalMonths44AE = (short)Math.Round(TotalMonths44AE + Conversion.Val(dtPL_44AE.Rows[i]["Col4"].ToString()));
                    ITR6.PARTA_PL.GoodsDtlsUs44AE.Add(GoodsDtlsUs44AEItem);
                }
            }

            // The short month total is turned into text and parsed back as a long.
            ITR6.PARTA_PL.TotalNumOfMonths = Conversions.ToLong(TotalMonths44AE.ToString());
            // Goods-carriage presumptive income is the rounded sum of Col5 across all rows.
            ITR6.PARTA_PL.TotalPrsumptvIncUs44EGoods = (long)Math.Round(TotalPresumptive44AE);
            // This total subtracts the amount typed in txtSalRemrtnToPartnerFirm from the Col5
            // sum: a sum of 1500 with 200 in the box gives 1300. An empty box counts as 0, and an
            // amount larger than the sum makes the result negative.
            ITR6.PARTA_PL.TotalPrsumptvIncUs44E = (long)Math.Round(TotalPresumptive44AE - Conversion.Val(txtSalRemrtnToPartnerFirm.Text));
            // Rows 115 and 120 also feed NoBooksOfAccPL below; if either is nonzero, the
            // four-section breakdown is written. The | operator evaluates both sides, so both
            // cells are always read.
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[115, a].Value) != 0.0d | Conversion.Val(sprPLAccount_Sheet1.Cells[120, a].Value) != 0.0d)
            {
                ITR6.PARTA_PL.NoBooksOfAccPLDetails = new List<PARTA_PLJSon.NoBooksOfAccPLDetailsJson>();
                // Each section gets its own new object; reusing one instance would make all four
                // list entries refer to the same data and show only the last section's values.
                var NoBooksOfAccPLDetailsItem = new PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                // Gross receipts come from rows 111 to 114 and net profit from rows 116 to 119,
                // one row per section in the order 44B, 44BB, 44BBA, 44BBB.
                NoBooksOfAccPLDetailsItem.Section = "44B";
                NoBooksOfAccPLDetailsItem.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[111, a].Value));
                NoBooksOfAccPLDetailsItem.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[116, a].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsItem);
                NoBooksOfAccPLDetailsItem = new PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsItem.Section = "44BB";
                NoBooksOfAccPLDetailsItem.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[112, a].Value));
                NoBooksOfAccPLDetailsItem.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[117, a].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsItem);
                NoBooksOfAccPLDetailsItem = new PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsItem.Section = "44BBA";
                NoBooksOfAccPLDetailsItem.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[113, a].Value));
                NoBooksOfAccPLDetailsItem.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[118, a].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsItem);
                NoBooksOfAccPLDetailsItem = new PARTA_PLJSon.NoBooksOfAccPLDetailsJson();
                NoBooksOfAccPLDetailsItem.Section = "44BBB";
                NoBooksOfAccPLDetailsItem.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[114, a].Value));
                NoBooksOfAccPLDetailsItem.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[119, a].Value));
                ITR6.PARTA_PL.NoBooksOfAccPLDetails.Add(NoBooksOfAccPLDetailsItem);
            }

            // The summary object is created on every call, so the values in rows 115 and 120 are
            // written even when both are 0 and the breakdown above was skipped.
            ITR6.PARTA_PL.NoBooksOfAccPL = new PARTA_PLJSon.NoBooksOfAccPLJson();
            ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[115, a].Value));
            ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit = (long)Math.Round(Conversion.Val(sprPLAccount_Sheet1.Cells[120, a].Value));
        }
    }
}
