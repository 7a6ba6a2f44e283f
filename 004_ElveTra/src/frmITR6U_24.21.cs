/*
 * Copies the Part A profit and loss figures of a parsed ITR-6 JSON return onto the form's FarPoint
 * Spread sheets and into the form's detail DataTables. Single amounts are read through
 * Conversion.Val and written to column 6 of the manufacturing, trading and profit and loss sheets.
 * Each list in the return becomes rows in a DataTable stamped with the assessee number and
 * assessment year from TPITRMod1. Each of those rows takes its Description from the Tag in column
 * 5 of the sheet row that holds the list's total. The manufacturing and trading accounts and some
 * sub-sections are optional, while the PARTA_PL chain is read without checks. Nothing here clears
 * the sheets or tables, so values and rows land on top of whatever they already hold.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        /// <summary>
        /// The method only reads from ITR6; it never assigns to the parameter or its members.
        /// Sections are handled in a fixed order: manufacturing, trading, other credits, debits,
        /// bad debts, interest, tax and appropriations, 44AE, and then the figures for returns
        /// without books of account. If an exception stops the method partway, the cells and rows
        /// already written stay in place, because nothing is rolled back.
        /// </summary>
        private void ImportPartA_PL(ref ITR6JSon ITR6)
        {
            // Column 6 is the value column on every sheet used here, and column 5 of the same rows
            // carries the Tag used as a detail row's Description. Some later lines write to column
            // 6 with a literal 6 instead of num, so changing num alone would split the values
            // across two columns.
            int num = 6;
            // GetObjectValue only changes boxed value types, so this works as a plain null test. A
            // return without a manufacturing account leaves sprManuAc untouched, including any
            // values already in it.
            if (RuntimeHelpers.GetObjectValue(ITR6.ManufacturingAccount) != null)
            {
                // Conversion.Val reads the leading numeric part of its argument and gives 0 when
                // there is none. Empty amounts therefore show as 0 rather than blank. For example,
                // "1500" shows as 1500 and "" shows as 0.
                sprManuAc_Sheet1.Cells[1, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                sprManuAc_Sheet1.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                sprManuAc_Sheet1.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                sprManuAc_Sheet1.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.Purchases));
                sprManuAc_Sheet1.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectWages));
                // DirectExpenses is written to row 10, after rows 7 to 9 that are filled next.
                // Rows 6, 11 and 20 get no value from this block, so whatever they held before
                // stays.
                sprManuAc_Sheet1.Cells[10, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses));
                sprManuAc_Sheet1.Cells[7, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.CarriageInward));
                sprManuAc_Sheet1.Cells[8, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                sprManuAc_Sheet1.Cells[9, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                sprManuAc_Sheet1.Cells[12, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.IndirectWages));
                sprManuAc_Sheet1.Cells[13, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                sprManuAc_Sheet1.Cells[14, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                sprManuAc_Sheet1.Cells[15, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                sprManuAc_Sheet1.Cells[16, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                sprManuAc_Sheet1.Cells[17, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                // The totals in rows 18, 19, 23 and 24 are taken as given in the return. Nothing
                // checks them against the rows above, so a return whose parts and totals disagree
                // shows both exactly as stated.
                sprManuAc_Sheet1.Cells[18, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                sprManuAc_Sheet1.Cells[19, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                // Closing stock comes from a separate ClosingStock object, which is read without
                // its own null check and so must exist whenever ManufacturingAccount does.
                sprManuAc_Sheet1.Cells[21, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                sprManuAc_Sheet1.Cells[22, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                sprManuAc_Sheet1.Cells[23, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                sprManuAc_Sheet1.Cells[24, num].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.CostOfGoodsPrdcd));
            }
            if (RuntimeHelpers.GetObjectValue(ITR6.TradingAccount) != null)
            {
                // Trading values start at row 2, and rows 0 and 1 of sprTrading are not written by
                // this method.
                sprTrading_Sheet1.Cells[2, num].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfGoods));
                sprTrading_Sheet1.Cells[3, num].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfServices));
                // The other operating revenue list is optional. When it is absent, no detail rows
                // are added, but row 4 still receives OperatingRevenueTotal below.
                if (ITR6.TradingAccount.OtherOperatingRevenueDtls != null)
                {
                    // The explicit enumerator with Dispose in finally behaves like a foreach over
                    // the list. List enumerators throw if the list is changed while it is being
                    // walked.
                    List<TradingAccountJSon.OtherOperatingRevenueDtlsJson>.Enumerator enumerator = ITR6.TradingAccount.OtherOperatingRevenueDtls.GetEnumerator();
                    try
                    {
                        while (enumerator.MoveNext())
                        {
                            TradingAccountJSon.OtherOperatingRevenueDtlsJson current = enumerator.Current;
                            // Each list item becomes one new row in dtPL_TR_OOR. The row carries
                            // whatever TPITRMod1's assessee number and year hold at call time.
                            // Col1 gets the revenue name and Col2 the amount exactly as given,
                            // without passing through Val.
                            DataRow dataRow = dtPL_TR_OOR.NewRow();
                            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow["AY"] = TPITRMod1.strAY;
                            // The Tag of column 5 in row 4 is the label of the row whose column 6
                            // receives the total. This ties each detail row to that summary line.
                            dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
                            dataRow["Col1"] = current.OperatingRevenueName;
                            dataRow["Col2"] = current.OperatingRevenueAmt;
                            dataRow["ITRType"] = "ITR-6";
                            DataTable dataTable = dtPL_TR_OOR;
                            // The table is not cleared, so each call appends to it. Importing the
                            // same return twice leaves every item in the table twice.
                            dataTable.Rows.Add(dataRow);
                            // Setting this local to null drops only the local reference. The row
                            // stays in dtPL_TR_OOR.
                            dataTable = null;
                        }
                    }
                    finally
                    {
                        enumerator.Dispose();
                    }
                }
                sprTrading_Sheet1.Cells[4, num].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OperatingRevenueTotal));
                sprTrading_Sheet1.Cells[5, num].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SalesGrossReceiptsTotal));
                sprTrading_Sheet1.Cells[6, num].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossRcptFromProfession));
                // val is reused for each field, so every cell is written from the value read just
                // before it.
                double val;
                // Only ExciseCustomsVAT is optional inside the trading block.
                // TotRevenueFrmOperations and the fields after it are written whether or not it
                // exists.
                if (RuntimeHelpers.GetObjectValue(ITR6.TradingAccount.ExciseCustomsVAT) != null)
                {
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty);
                    sprTrading_Sheet1.Cells[8, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax);
                    sprTrading_Sheet1.Cells[9, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax);
                    sprTrading_Sheet1.Cells[10, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax);
                    sprTrading_Sheet1.Cells[11, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax);
                    sprTrading_Sheet1.Cells[12, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax);
                    sprTrading_Sheet1.Cells[13, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                    sprTrading_Sheet1.Cells[14, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess);
                    sprTrading_Sheet1.Cells[15, num].Text = Conversions.ToString(val);
                    // Row 16 holds the duty and tax total as stated in the return, not a sum of
                    // rows 8 to 15.
                    val = Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT);
                    sprTrading_Sheet1.Cells[16, num].Text = Conversions.ToString(val);
                }
                val = Conversion.Val(ITR6.TradingAccount.TotRevenueFrmOperations);
                sprTrading_Sheet1.Cells[17, num].Text = Conversions.ToString(val);
                // Closing stock of finished goods goes to row 18 and the trading account's total
                // credits to row 19, both as given in the return.
                val = Conversion.Val(ITR6.TradingAccount.ClsngStckOfFinishedStcks);
                sprTrading_Sheet1.Cells[18, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.TardingAccTotCred);
                sprTrading_Sheet1.Cells[19, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.OpngStckOfFinishedStcks);
                sprTrading_Sheet1.Cells[20, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.Purchases);
                sprTrading_Sheet1.Cells[21, num].Text = Conversions.ToString(val);
                // DirectExpenses goes to row 26, carriage and power go to rows 23 and 24, and the
                // other-direct-expense total goes to row 25 below. Row 22 is not written here.
                val = Conversion.Val(ITR6.TradingAccount.DirectExpenses);
                sprTrading_Sheet1.Cells[26, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.CarriageInward);
                sprTrading_Sheet1.Cells[23, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.PowerAndFuel);
                sprTrading_Sheet1.Cells[24, num].Text = Conversions.ToString(val);
                // Other direct expenses follow the same pattern in dtPL_TR_ODE. Each row takes its
                // Description from the Tag of row 25, column 5, with the nature of the expense in
                // Col1 and its amount in Col2.
                if (ITR6.TradingAccount.OtherDirectExpenses != null)
                {
                    List<TradingAccountJSon.OtherDirectExpensesJson>.Enumerator enumerator2 = ITR6.TradingAccount.OtherDirectExpenses.GetEnumerator();
                    try
                    {
                        while (enumerator2.MoveNext())
                        {
                            TradingAccountJSon.OtherDirectExpensesJson current2 = enumerator2.Current;
                            DataRow dataRow2 = dtPL_TR_ODE.NewRow();
                            dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow2["AY"] = TPITRMod1.strAY;
                            dataRow2["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
                            dataRow2["Col1"] = current2.NatureOfDirectExpense;
                            dataRow2["Col2"] = current2.Amount;
                            dataRow2["ITRType"] = "ITR-5";
                            DataTable dataTable2 = dtPL_TR_ODE;
                            dataTable2.Rows.Add(dataRow2);
                            dataTable2 = null;
                        }
                    }
                    finally
                    {
                        enumerator2.Dispose();
                    }
                }
                // Row 25 gets the total of other direct expenses from the return. This is the same
                // row whose Tag labels the detail rows added just above.
                val = Conversion.Val(ITR6.TradingAccount.TotOthDirectExpenses);
                sprTrading_Sheet1.Cells[25, num].Text = Conversions.ToString(val);
                // Only DutyTaxPay is checked here. Its ExciseCustomsVAT member is read without a
                // check, so it must be present whenever DutyTaxPay is, or a NullReferenceException
                // stops the import at this point.
                if (RuntimeHelpers.GetObjectValue(ITR6.TradingAccount.DutyTaxPay) != null)
                {
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                    sprTrading_Sheet1.Cells[28, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                    sprTrading_Sheet1.Cells[29, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                    sprTrading_Sheet1.Cells[30, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                    sprTrading_Sheet1.Cells[31, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                    sprTrading_Sheet1.Cells[32, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                    sprTrading_Sheet1.Cells[33, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                    sprTrading_Sheet1.Cells[34, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                    sprTrading_Sheet1.Cells[35, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                    sprTrading_Sheet1.Cells[36, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                    sprTrading_Sheet1.Cells[37, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                    sprTrading_Sheet1.Cells[38, num].Text = Conversions.ToString(val);
                    val = Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
                    sprTrading_Sheet1.Cells[39, num].Text = Conversions.ToString(val);
                }
                // Row 40 takes GoodsCostPrdcdFrmMA from the return; it is not copied from row 24
                // of the manufacturing sheet.
                val = Conversion.Val(ITR6.TradingAccount.GoodsCostPrdcdFrmMA);
                sprTrading_Sheet1.Cells[40, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.GrossProfitFrmBusProf);
                sprTrading_Sheet1.Cells[41, num].Text = Conversions.ToString(val);
                // Intraday trading turnover and income go to rows 42 and 43, the last rows of the
                // trading sheet that this method fills.
                val = Conversion.Val(ITR6.TradingAccount.IntradayTradingTurnOver);
                sprTrading_Sheet1.Cells[42, num].Text = Conversions.ToString(val);
                val = Conversion.Val(ITR6.TradingAccount.IntradayTradingIncome);
                sprTrading_Sheet1.Cells[43, num].Text = Conversions.ToString(val);
            }
            // From here on nothing is checked for null. PARTA_PL, CreditsToPL, OthIncome,
            // DebitsToPL, DebitPlAcnt, EmployeeComp, Insurances, CommissionExpdrDtls,
            // RoyalityDtls, ProfessionalConstDtls, RatesTaxesPays and TaxProvAppr with its
            // Appropriations must all exist. Otherwise the method throws, after the manufacturing
            // and trading sheets are already filled.
            double val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
            // Row 0 of the profit and loss sheet gets the gross profit, row 1 is skipped, and the
            // other-income items fill rows 2 to 11.
            sprPLAccount_Sheet1.Cells[0, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc);
            sprPLAccount_Sheet1.Cells[2, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions);
            sprPLAccount_Sheet1.Cells[3, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends);
            sprPLAccount_Sheet1.Cells[4, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc);
            sprPLAccount_Sheet1.Cells[5, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
            sprPLAccount_Sheet1.Cells[6, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
            sprPLAccount_Sheet1.Cells[7, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv);
            sprPLAccount_Sheet1.Cells[8, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct);
            sprPLAccount_Sheet1.Cells[9, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
            sprPLAccount_Sheet1.Cells[10, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome);
            sprPLAccount_Sheet1.Cells[11, num].Text = Conversions.ToString(val2);
            // Other income details go to dtPL_AOI. Each row is labelled by the Tag of row 12,
            // column 5, with the nature of the income in Col1 and its amount in Col2.
            if (ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls != null)
            {
                List<OthIncomeJSon.OtherIncDtlsJson>.Enumerator enumerator3 = ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls.GetEnumerator();
                try
                {
                    while (enumerator3.MoveNext())
                    {
                        OthIncomeJSon.OtherIncDtlsJson current3 = enumerator3.Current;
                        DataRow dataRow3 = dtPL_AOI.NewRow();
                        dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dataRow3["AY"] = TPITRMod1.strAY;
                        dataRow3["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                        dataRow3["Col1"] = current3.NatureOfIncome;
                        dataRow3["Col2"] = current3.Amount;
                        dataRow3["ITRType"] = "ITR-5";
                        DataTable dataTable3 = dtPL_AOI;
                        dataTable3.Rows.Add(dataRow3);
                        dataTable3 = null;
                    }
                }
                finally
                {
                    enumerator3.Dispose();
                }
            }
            // Row 12 takes MiscOthIncome; it is the row whose Tag labels the detail rows just
            // added. Rows 13 and 14 then take the other-income total and the total credits as
            // stated in the return.
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome);
            sprPLAccount_Sheet1.Cells[12, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome);
            sprPLAccount_Sheet1.Cells[13, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL);
            sprPLAccount_Sheet1.Cells[14, num].Text = Conversions.ToString(val2);
            // Debits start at row 15 with freight, stores, power, rent and repairs in rows 15 to
            // 20.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight);
            sprPLAccount_Sheet1.Cells[15, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores);
            sprPLAccount_Sheet1.Cells[16, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel);
            sprPLAccount_Sheet1.Cells[17, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr);
            sprPLAccount_Sheet1.Cells[18, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg);
            sprPLAccount_Sheet1.Cells[19, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach);
            sprPLAccount_Sheet1.Cells[20, num].Text = Conversions.ToString(val2);
            // Employee compensation items fill rows 22 to 31 and their total goes to row 32. Row
            // 21 is not written.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages);
            sprPLAccount_Sheet1.Cells[22, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus);
            sprPLAccount_Sheet1.Cells[23, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb);
            sprPLAccount_Sheet1.Cells[24, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash);
            sprPLAccount_Sheet1.Cells[25, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft);
            sprPLAccount_Sheet1.Cells[26, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund);
            sprPLAccount_Sheet1.Cells[27, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF);
            sprPLAccount_Sheet1.Cells[28, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund);
            sprPLAccount_Sheet1.Cells[29, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund);
            sprPLAccount_Sheet1.Cells[30, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr);
            sprPLAccount_Sheet1.Cells[31, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp);
            sprPLAccount_Sheet1.Cells[32, num].Text = Conversions.ToString(val2);
            // CompareString with TextCompare false compares exactly, so only an upper-case "Y" or
            // "N" is shown as Yes or No. Any other value leaves row 33 as it was, which may still
            // hold text from an earlier load.
            if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", TextCompare: false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, num].Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", TextCompare: false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, num].Text = "No";
            }
            // Row 34 receives the amount paid to non-residents whatever the flag above says.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes);
            sprPLAccount_Sheet1.Cells[34, num].Text = Conversions.ToString(val2);
            // Insurance items fill rows 36 to 39 and their total goes to row 40. Row 35 is not
            // written.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur);
            sprPLAccount_Sheet1.Cells[36, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur);
            sprPLAccount_Sheet1.Cells[37, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur);
            sprPLAccount_Sheet1.Cells[38, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur);
            sprPLAccount_Sheet1.Cells[39, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances);
            sprPLAccount_Sheet1.Cells[40, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp);
            sprPLAccount_Sheet1.Cells[41, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment);
            sprPLAccount_Sheet1.Cells[42, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality);
            sprPLAccount_Sheet1.Cells[43, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference);
            sprPLAccount_Sheet1.Cells[44, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp);
            sprPLAccount_Sheet1.Cells[45, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement);
            sprPLAccount_Sheet1.Cells[46, num].Text = Conversions.ToString(val2);
            // Commission, royalty and professional fees each use three rows: non-resident other
            // company, others, and total. They fill rows 48 to 50, 52 to 54 and 56 to 58, and rows
            // 47, 51 and 55 are left untouched.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[48, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others);
            sprPLAccount_Sheet1.Cells[49, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total);
            sprPLAccount_Sheet1.Cells[50, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[52, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others);
            sprPLAccount_Sheet1.Cells[53, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total);
            sprPLAccount_Sheet1.Cells[54, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[56, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others);
            sprPLAccount_Sheet1.Cells[57, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total);
            sprPLAccount_Sheet1.Cells[58, num].Text = Conversions.ToString(val2);
            // Hotel, travel, conveyance, telephone, guest house, club, festival, scholarship, gift
            // and donation amounts fill rows 59 to 69 in that order.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge);
            sprPLAccount_Sheet1.Cells[59, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp);
            sprPLAccount_Sheet1.Cells[60, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp);
            sprPLAccount_Sheet1.Cells[61, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp);
            sprPLAccount_Sheet1.Cells[62, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp);
            sprPLAccount_Sheet1.Cells[63, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp);
            sprPLAccount_Sheet1.Cells[64, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp);
            sprPLAccount_Sheet1.Cells[65, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp);
            sprPLAccount_Sheet1.Cells[66, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship);
            sprPLAccount_Sheet1.Cells[67, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift);
            sprPLAccount_Sheet1.Cells[68, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation);
            sprPLAccount_Sheet1.Cells[69, num].Text = Conversions.ToString(val2);
            // Rates and taxes fill rows 71 to 80. This block includes a Cess row, 74, which the
            // trading sheet's duty blocks do not have.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
            sprPLAccount_Sheet1.Cells[71, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
            sprPLAccount_Sheet1.Cells[72, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
            sprPLAccount_Sheet1.Cells[73, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess);
            sprPLAccount_Sheet1.Cells[74, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
            sprPLAccount_Sheet1.Cells[75, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
            sprPLAccount_Sheet1.Cells[76, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
            sprPLAccount_Sheet1.Cells[77, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            sprPLAccount_Sheet1.Cells[78, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
            sprPLAccount_Sheet1.Cells[79, num].Text = Conversions.ToString(val2);
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
            sprPLAccount_Sheet1.Cells[80, num].Text = Conversions.ToString(val2);
            // Row 81 takes the audit fee, just before the other-expenses total in row 82.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee);
            sprPLAccount_Sheet1.Cells[81, num].Text = Conversions.ToString(val2);
            // Other expense details go to dtPL_OthEx. Each row is labelled by the Tag of row 82,
            // column 5, with the nature of the expense in Col1 and its amount in Col2.
            if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls != null)
            {
                List<DebitPlAcntJSon.OtherExpensesDtlsJson>.Enumerator enumerator4 = ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls.GetEnumerator();
                try
                {
                    while (enumerator4.MoveNext())
                    {
                        DebitPlAcntJSon.OtherExpensesDtlsJson current4 = enumerator4.Current;
                        DataRow dataRow4 = dtPL_OthEx.NewRow();
                        dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dataRow4["AY"] = TPITRMod1.strAY;
                        dataRow4["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                        dataRow4["Col1"] = current4.ExpenseNature;
                        dataRow4["Col2"] = current4.Amount;
                        dataRow4["ITRType"] = "ITR-6";
                        DataTable dataTable4 = dtPL_OthEx;
                        dataTable4.Rows.Add(dataRow4);
                        dataTable4 = null;
                    }
                }
                finally
                {
                    enumerator4.Dispose();
                }
            }
            // OtherExpenses is passed to Conversions.ToString without Val, so the text depends on
            // the property's own type and value instead of being forced to a number. The same
            // holds for every row below that is written this way.
            sprPLAccount_Sheet1.Cells[82, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            // Row 83, column 6 is reset to 0 before the bad debt list is read. The reset happens
            // even when BadDebtDtls is absent, so an import without bad debts shows 0 there rather
            // than an older figure.
            sprPLAccount_Sheet1.Cells[83, 6].Value = 0;
            // BadDebtDtls is optional. When it is missing, rows 84 to 86 keep whatever they held,
            // since only row 83 was reset above.
            if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls != null)
            {
                if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls != null)
                {
                    // Each bad debt entry with a PAN becomes a row in dtPL_BadD and also adds its
                    // amount into row 83. That cell therefore ends up as the sum of the list
                    // rather than a figure taken from the return.
                    List<DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson>.Enumerator enumerator5 = ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls.GetEnumerator();
                    try
                    {
                        while (enumerator5.MoveNext())
                        {
                            DebitPlAcntJSon.BadDebtDtlsJSon.BadDebtAmtDtlsJson current5 = enumerator5.Current;
                            DataRow dataRow5 = dtPL_BadD.NewRow();
                            dataRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow5["AY"] = TPITRMod1.strAY;
                            dataRow5["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
                            dataRow5["Col1"] = current5.PAN;
                            dataRow5["Col2"] = current5.Amount;
                            // The running sum adds Val of the cell's current Value to Val of the
                            // entry's amount. Starting from 0, amounts of 50000 and 25000 leave
                            // 50000 and then 75000 in the cell.
                            sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 6].Value)) + Conversion.Val(current5.Amount);
                            dataRow5["ITRType"] = "ITR-6";
                            DataTable dataTable5 = dtPL_BadD;
                            dataTable5.Rows.Add(dataRow5);
                            dataTable5 = null;
                        }
                    }
                    finally
                    {
                        enumerator5.Dispose();
                    }
                }
                // Val(0) is simply 0, so row 84 starts at "0" whenever BadDebtDtls exists, ready
                // for the loop below to add into it. This happens even when OthersPANNotAvlblDtl
                // is null.
                val2 = Conversion.Val(0);
                sprPLAccount_Sheet1.Cells[84, num].Text = Conversions.ToString(val2);
                if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl != null)
                {
                    // Each bad debt entry without a PAN becomes a row in dtPL_OthBadD. The name
                    // and address parts go to Col1 to Col9 and the amount goes to Col10.
                    List<DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson>.Enumerator enumerator6 = ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl.GetEnumerator();
                    try
                    {
                        while (enumerator6.MoveNext())
                        {
                            DebitPlAcntJSon.BadDebtDtlsJSon.OthersPANNotAvlblDtlJson current6 = enumerator6.Current;
                            DataRow dataRow6 = dtPL_OthBadD.NewRow();
                            dataRow6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow6["AY"] = TPITRMod1.strAY;
                            dataRow6["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
                            dataRow6["Col1"] = current6.Name;
                            dataRow6["Col2"] = current6.FlatDoorBlockNumber;
                            dataRow6["Col3"] = current6.PremisesBuildingName;
                            dataRow6["Col4"] = current6.RoadStreetPostOffice;
                            dataRow6["Col5"] = current6.AreaLocality;
                            dataRow6["Col6"] = current6.TownCityDistrict;
                            // State and country codes are passed through TPITRMod1.DecodeState and
                            // GetCountryName before storing, so these two columns hold what those
                            // helpers return, not the raw codes.
                            dataRow6["Col7"] = TPITRMod1.DecodeState(current6.StateCode);
                            dataRow6["Col8"] = TPITRMod1.GetCountryName(current6.CountryCode);
                            dataRow6["Col9"] = current6.PinCode;
                            // A pin code that Val reads as 0, such as an empty one, is replaced by
                            // the zip code. Col9 therefore holds one or the other, never both.
                            if (Conversion.Val(current6.PinCode) == 0)
                            {
                                dataRow6["Col9"] = current6.ZipCode;
                            }
                            dataRow6["Col10"] = current6.Amount;
                            // Row 84 accumulates like row 83, but it reads Value after the cell
                            // was written through Text. Starting from "0", amounts of 30000 and
                            // 20000 give 30000 and then 50000.
                            double val3 = Conversion.Val(sprPLAccount_Sheet1.Cells[84, num].Value);
                            double num2 = Conversion.Val(current6.Amount);
                            val2 = val3 + num2;
                            sprPLAccount_Sheet1.Cells[84, num].Text = Conversions.ToString(val2);
                            dataRow6["ITRType"] = "ITR-6";
                            DataTable dataTable6 = dtPL_OthBadD;
                            dataTable6.Rows.Add(dataRow6);
                            dataTable6 = null;
                        }
                    }
                    finally
                    {
                        enumerator6.Dispose();
                    }
                }
                // Rows 85 and 86 take the small-amount bad debts and the bad debt total straight
                // from the return. They are not compared with the sums built in rows 83 and 84.
                sprPLAccount_Sheet1.Cells[85, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprPLAccount_Sheet1.Cells[86, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }
            // The provisions and PBIDTA in rows 87 to 89 are written outside the bad debt check,
            // so they are filled even when BadDebtDtls is absent.
            sprPLAccount_Sheet1.Cells[87, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprPLAccount_Sheet1.Cells[88, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprPLAccount_Sheet1.Cells[89, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA);
            // Interest details are optional and fill rows 91 to 93. Row 90 is not written, and
            // when the details are missing these three rows keep their earlier contents.
            if (ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls != null)
            {
                sprPLAccount_Sheet1.Cells[91, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[92, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
                sprPLAccount_Sheet1.Cells[93, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            }
            // Depreciation, profit before tax, the tax provisions, profit after tax, the balance
            // brought forward and the amount available for appropriation fill rows 94 to 100, all
            // as stated in the return.
            sprPLAccount_Sheet1.Cells[94, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT);
            sprPLAccount_Sheet1.Cells[96, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, num].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr);
            // Appropriation rows 102 to 107 are set through Value as doubles instead of through
            // Text, so the sheet receives numbers directly. Row 101 is not written.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprPLAccount_Sheet1.Cells[102, num].Value = val2;
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprPLAccount_Sheet1.Cells[103, num].Value = val2;
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprPLAccount_Sheet1.Cells[104, num].Value = val2;
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprPLAccount_Sheet1.Cells[105, num].Value = val2;
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprPLAccount_Sheet1.Cells[106, num].Value = val2;
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            sprPLAccount_Sheet1.Cells[107, num].Value = val2;
            // Row 108 takes PartnerAccBalTrf, the last single amount on the debit side.
            val2 = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf);
            sprPLAccount_Sheet1.Cells[108, num].Text = Conversions.ToString(val2);
            // Each 44AE business entry is added to sprBusinessActivity rather than to a DataTable.
            // Entries go below the rows already filled there, so earlier activities are kept.
            if (ITR6.PARTA_PL.NatOfBus44AE != null)
            {
                List<PARTA_PLJSon.NatOfBus44AEJson>.Enumerator enumerator7 = ITR6.PARTA_PL.NatOfBus44AE.GetEnumerator();
                try
                {
                    while (enumerator7.MoveNext())
                    {
                        PARTA_PLJSon.NatOfBus44AEJson current7 = enumerator7.Current;
                        // NonEmptyRowCount is used as the index of the next row to fill. The
                        // checked cast throws on overflow instead of wrapping, and a negative
                        // result is clamped to row 0 below.
                        int rowIndex = checked((int)Conversion.Int(sprBusinessActivity_Sheet1.NonEmptyRowCount));
                        if (rowIndex < 0)
                        {
                            rowIndex = 0;
                        }
                        // When the target is the last row, one row is added so the write stays in
                        // range. For example, with RowCount 5 and NonEmptyRowCount 4, the sheet
                        // grows to 6 rows and the entry goes into row 4.
                        if (rowIndex >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
                        {
                            SheetView sheet = sprBusinessActivity_Sheet1;
                            sheet.RowCount = checked(sheet.RowCount + 1);
                        }
                        // Column 0 holds the code, column 1 the business name and column 2 the
                        // description. Column 4 gets the text "44AE", and column 3 is not set.
                        sprBusinessActivity_Sheet1.Cells[rowIndex, 1].Text = current7.NameOfBusiness;
                        sprBusinessActivity_Sheet1.Cells[rowIndex, 0].Text = current7.CodeAE;
                        sprBusinessActivity_Sheet1.Cells[rowIndex, 2].Text = current7.Description;
                        sprBusinessActivity_Sheet1.Cells[rowIndex, 4].Text = "44AE";
                    }
                }
                finally
                {
                    enumerator7.Dispose();
                }
            }
            if (ITR6.PARTA_PL.GoodsDtlsUs44AE != null)
            {
                // Goods carriage details go to dtPL_44AE. Registration number, ownership flag,
                // tonnage, holding period and presumptive income fill Col1 to Col5, labelled by
                // the Tag of row 109.
                List<PARTA_PLJSon.GoodsDtlsUs44AEJson>.Enumerator enumerator8 = ITR6.PARTA_PL.GoodsDtlsUs44AE.GetEnumerator();
                try
                {
                    while (enumerator8.MoveNext())
                    {
                        PARTA_PLJSon.GoodsDtlsUs44AEJson current8 = enumerator8.Current;
                        DataRow dataRow7 = dtPL_44AE.NewRow();
                        dataRow7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dataRow7["AY"] = TPITRMod1.strAY;
                        dataRow7["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, 5].Tag);
                        dataRow7["Col1"] = current8.RegNumberGoodsCarriage;
                        dataRow7["Col2"] = current8.OwnedLeasedHiredFlag;
                        dataRow7["Col3"] = current8.TonnageCapacity;
                        dataRow7["Col4"] = current8.HoldingPeriod;
                        dataRow7["Col5"] = current8.PresumptiveIncome;
                        dataRow7["ITRType"] = "ITR-6";
                        DataTable dataTable7 = dtPL_44AE;
                        dataTable7.Rows.Add(dataRow7);
                        dataTable7 = null;
                    }
                }
                finally
                {
                    enumerator8.Dispose();
                }
            }
            // Row 109 takes the total presumptive income from the return; it is not summed from
            // the rows just added.
            sprPLAccount_Sheet1.Cells[109, num].Text = Conversions.ToString(ITR6.PARTA_PL.TotalPrsumptvIncUs44E);
            if (ITR6.PARTA_PL.NoBooksOfAccPLDetails != null)
            {
                List<PARTA_PLJSon.NoBooksOfAccPLDetailsJson>.Enumerator enumerator9 = ITR6.PARTA_PL.NoBooksOfAccPLDetails.GetEnumerator();
                try
                {
                    while (enumerator9.MoveNext())
                    {
                        PARTA_PLJSon.NoBooksOfAccPLDetailsJson current9 = enumerator9.Current;
                        // Section is matched exactly and case-sensitively against four codes. Each
                        // code fills a gross receipt row from 111 to 114 and a net profit row five
                        // rows lower, from 116 to 119. Other sections, including a null Section,
                        // fall out of the switch and are skipped, and a repeated section
                        // overwrites the earlier one.
                        switch (current9.Section)
                        {
                            case "44B":
                                sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(current9.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(current9.NetProfit);
                                continue;
                            case "44BB":
                                sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(current9.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[117, 6].Text = Conversions.ToString(current9.NetProfit);
                                continue;
                            case "44BBA":
                                sprPLAccount_Sheet1.Cells[113, 6].Text = Conversions.ToString(current9.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[118, 6].Text = Conversions.ToString(current9.NetProfit);
                                continue;
                            case "44BBB":
                                sprPLAccount_Sheet1.Cells[114, 6].Text = Conversions.ToString(current9.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[119, 6].Text = Conversions.ToString(current9.NetProfit);
                                continue;
                        }
                    }
                }
                finally
                {
                    enumerator9.Dispose();
                }
            }
            // The summary without books of account is optional. When present, its gross receipt
            // goes to row 115 and its net profit to row 120, right below the four section rows
            // above.
            if (ITR6.PARTA_PL.NoBooksOfAccPL != null)
            {
                sprPLAccount_Sheet1.Cells[115, num].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
                sprPLAccount_Sheet1.Cells[120, num].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit);
            }
        }
    }
}
