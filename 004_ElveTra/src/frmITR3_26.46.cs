/*
 * Copies the figures of a parsed ITR-3 JSON object into the form's profit-and-loss input sheets:
 * the manufacturing, trading and P&L accounts, the presumptive-income sections, the no-books
 * figures, specific-activity income and the non-resident block. Each single value goes into column
 * ColNo (6) of a fixed row on a FarPoint Spread sheet, so row numbers here must follow the sheet
 * layout. Each repeating list becomes rows in a DataTable (dtPL_TR_OOR, dtPL_TR_ODE, dtPL_AOI,
 * dtPL_OthEx, dtPL_BadD, dtPL_OthBadD, dtPL_44AE). Those rows are stamped with the form's
 * intAssesseeNo and strAY, the constant "ITR-3", and the Tag of column 5 on the sheet row the list
 * belongs to. Nature-of-business entries go into sprBusinessActivity_Sheet1, tagged with their
 * section. Optional blocks are guarded by Information.IsNothing, while the core PARTA_PL credits,
 * debits, tax and no-books objects are read directly and must exist.
 */
#region "Imported Namespaces"
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;
using static ElveTra.TPITRMod1;
#endregion

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Imports PARTA_PL section data from JSON into the form UI controls.
        /// </summary>
        private void ImportPartA_PL(ref ITR3JSon ITR3)
        {
            // The whole import runs in a checked context, so an integer conversion that does not
            // fit its target type throws OverflowException instead of wrapping. The explicit
            // (short) casts of NonEmptyRowCount further down are the conversions this affects: a
            // count above 32767 stops the import with an exception rather than producing a
            // negative row index.
            checked
            {
                // Column 6 is the value column on all three account sheets. Column 5 of the same
                // rows carries the Tag objects that the detail tables copy into their Description
                // field. The value is never changed inside this method, so every sheet write below
                // targets column 6.
                byte ColNo = 6;

                // ================================================================
                // Part A-OI  Manufacturing Account
                // ================================================================
                if (!Information.IsNothing(ITR3.ManufacturingAccount))
                {
                    // The manufacturing block runs only when ManufacturingAccount is present. Its
                    // child objects OpeningInventory and ClosingStock are then read without their
                    // own checks, so a JSON file with the account but without either child would
                    // raise a NullReferenceException here. Row indices follow the sheet layout
                    // rather than the order of the JSON fields, so inserting or moving a row on
                    // the sheet requires matching changes to these indices.
                    sprManuAc_Sheet1.Cells[1, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckRawMat);
                    sprManuAc_Sheet1.Cells[2, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs);
                    sprManuAc_Sheet1.Cells[3, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngInvntryTotal);
                    sprManuAc_Sheet1.Cells[4, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.Purchases);
                    sprManuAc_Sheet1.Cells[5, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectWages);
                    sprManuAc_Sheet1.Cells[10, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectExpenses);
                    sprManuAc_Sheet1.Cells[7, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.CarriageInward);
                    sprManuAc_Sheet1.Cells[8, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.PowerAndFuel);
                    sprManuAc_Sheet1.Cells[9, ColNo].Text  = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OthDirectExpenses);
                    sprManuAc_Sheet1.Cells[12, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.IndirectWages);
                    sprManuAc_Sheet1.Cells[13, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryRentAndRates);
                    sprManuAc_Sheet1.Cells[14, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryInsurance);
                    sprManuAc_Sheet1.Cells[15, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower);
                    sprManuAc_Sheet1.Cells[16, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses);
                    sprManuAc_Sheet1.Cells[17, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery);
                    sprManuAc_Sheet1.Cells[18, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads);
                    sprManuAc_Sheet1.Cells[19, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc);
                    // Closing stock is placed after the opening-inventory rows and the
                    // factory-overhead rows. Row 20 sits between them and is not written by this
                    // method.
                    sprManuAc_Sheet1.Cells[21, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial);
                    sprManuAc_Sheet1.Cells[22, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs);
                    sprManuAc_Sheet1.Cells[23, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckTotal);
                    // The cost of goods produced is taken as stored in the JSON; this method does
                    // not recompute any total from the rows above it.
                    sprManuAc_Sheet1.Cells[24, ColNo].Text = Conversions.ToString(ITR3.ManufacturingAccount.CostOfGoodsPrdcd);
                }

                // ================================================================
                // Part A-OI  Trading Account
                // ================================================================
                ColNo = 6;
                // Everything in the trading account, including its detail lists and nested tax
                // blocks, is skipped when TradingAccount is null. In that case the trading sheet
                // keeps whatever it already held.
                if (!Information.IsNothing(ITR3.TradingAccount))
                {
                    // Rows 2 and 3 take goods and services sales. Row 4, the operating-revenue
                    // total, is written only after its detail list has been turned into table
                    // rows.
                    sprTrading_Sheet1.Cells[2, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.SaleOfGoods);
                    sprTrading_Sheet1.Cells[3, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.SaleOfServices);

                    // Other Operating Revenue details
                    if (!Information.IsNothing(ITR3.TradingAccount.OtherOperatingRevenueDtls))
                    {
                        // Each other-operating-revenue entry becomes one row in dtPL_TR_OOR, with
                        // the revenue name in Col1 and its amount in Col2. This method only
                        // appends to the table and never clears it, so any rows already there stay
                        // alongside the imported ones.
                        foreach (OtheroperatingrevenuedtlJSon item in ITR3.TradingAccount.OtherOperatingRevenueDtls)
                        {
                            // NewRow only builds a row with the table's schema; the row becomes
                            // part of dtPL_TR_OOR only through the Rows.Add call at the end of the
                            // loop body. Every column name assigned below must exist in that
                            // table, or the indexer throws.
                            System.Data.DataRow dr = dtPL_TR_OOR.NewRow();
                            dr["AssesseeNo"]  = intAssesseeNo;
                            dr["AY"]          = strAY;
                            // The Description comes from the Tag of cell [4,5], the
                            // operating-revenue row. This ties every detail row to the sheet line
                            // whose total is written to [4,6] just after the loop. GetObjectValue
                            // makes sure a boxed value-type Tag is copied into the row rather than
                            // shared by reference.
                            dr["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
                            dr["Col1"]        = item.OperatingRevenueName;
                            dr["Col2"]        = item.OperatingRevenueAmt;
                            // The ITRType column holds a constant "ITR-3", which separates these
                            // rows from rows of other return types that may share the same table.
                            dr["ITRType"]     = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(dr);
                        }
                    }

                    // The total for row 4 comes straight from OperatingRevenueTotal. It is not the
                    // sum of the rows just added, so the two can differ if the JSON is
                    // inconsistent.
                    sprTrading_Sheet1.Cells[4, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.OperatingRevenueTotal);
                    sprTrading_Sheet1.Cells[5, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.SalesGrossReceiptsTotal);
                    sprTrading_Sheet1.Cells[6, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.GrossRcptFromProfession);

                    // Excise / Customs / VAT
                    if (!Information.IsNothing(ITR3.TradingAccount.ExciseCustomsVAT))
                    {
                        // The nine duty and tax values fill rows 8 to 16 in order, ending with
                        // their total in row 16. When ExciseCustomsVAT is null, these rows are not
                        // touched.
                        sprTrading_Sheet1.Cells[8, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionExciseDuty);
                        sprTrading_Sheet1.Cells[9, ColNo].Text  = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.ServiceTax);
                        sprTrading_Sheet1.Cells[10, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.VATorSaleTax);
                        sprTrading_Sheet1.Cells[11, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax);
                        sprTrading_Sheet1.Cells[12, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax);
                        sprTrading_Sheet1.Cells[13, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax);
                        sprTrading_Sheet1.Cells[14, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                        sprTrading_Sheet1.Cells[15, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess);
                        sprTrading_Sheet1.Cells[16, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT);
                    }

                    // Revenue from operations, the stocks of finished goods and the
                    // trading-account credit total fill rows 17 to 20. Purchases, carriage and
                    // power follow in rows 21, 23 and 24.
                    sprTrading_Sheet1.Cells[17, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.TotRevenueFrmOperations);
                    sprTrading_Sheet1.Cells[18, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.ClsngStckOfFinishedStcks);
                    sprTrading_Sheet1.Cells[19, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.TardingAccTotCred);
                    sprTrading_Sheet1.Cells[20, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.OpngStckOfFinishedStcks);
                    sprTrading_Sheet1.Cells[21, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.Purchases);
                    sprTrading_Sheet1.Cells[26, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DirectExpenses);
                    sprTrading_Sheet1.Cells[23, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.CarriageInward);
                    sprTrading_Sheet1.Cells[24, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.PowerAndFuel);

                    // Other Income details
                    if (!Information.IsNothing(ITR3.TradingAccount.OtherIncDtls))
                    {
                        // Other direct expense entries go into dtPL_TR_ODE, with the nature of the
                        // income in Col1 and the amount in Col2. The Description is taken from the
                        // Tag of row 25, which is the row that receives DirectExpensesTotal right
                        // after this loop.
                        foreach (OtherincdtlJSon item2 in ITR3.TradingAccount.OtherIncDtls)
                        {
                            System.Data.DataRow dr2 = dtPL_TR_ODE.NewRow();
                            dr2["AssesseeNo"]  = intAssesseeNo;
                            dr2["AY"]          = strAY;
                            dr2["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
                            dr2["Col1"]        = item2.NatureOfIncome;
                            dr2["Col2"]        = item2.Amount;
                            dr2["ITRType"]     = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(dr2);
                        }
                    }

                    // Row 25 gets the direct-expenses total from the JSON, placing it on the same
                    // row whose Tag labels the detail rows added above.
                    sprTrading_Sheet1.Cells[25, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DirectExpensesTotal);

                    // Duty / Tax / Pay details
                    if (!Information.IsNothing(ITR3.TradingAccount.DutyTaxPay))
                    {
                        // DutyTaxPay is guarded here, but its nested ExciseCustomsVAT object is
                        // not. A DutyTaxPay present without that child would therefore throw. The
                        // twelve values fill rows 28 to 39, with the total in row 39.
                        sprTrading_Sheet1.Cells[28, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                        sprTrading_Sheet1.Cells[29, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                        sprTrading_Sheet1.Cells[30, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                        sprTrading_Sheet1.Cells[31, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                        sprTrading_Sheet1.Cells[32, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                        sprTrading_Sheet1.Cells[33, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                        sprTrading_Sheet1.Cells[34, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                        sprTrading_Sheet1.Cells[35, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                        sprTrading_Sheet1.Cells[36, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                        sprTrading_Sheet1.Cells[37, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                        sprTrading_Sheet1.Cells[38, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                        sprTrading_Sheet1.Cells[39, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
                    }

                    // Cost of goods produced as carried from the manufacturing account goes to row
                    // 40, and gross profit from business or profession to row 41, both as given in
                    // the JSON.
                    sprTrading_Sheet1.Cells[40, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.GoodsCostPrdcdFrmMA);
                    sprTrading_Sheet1.Cells[41, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.GrossProfitFrmBusProf);

                    // Intraday trading (rows 42/43 in sprTrading, shared row with Futures)
                    sprTrading_Sheet1.Cells[42, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.TurnoverIntradayTrd);
                    sprTrading_Sheet1.Cells[43, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.IncomeIntradayTrd);
                    // Futures trading overrides same rows (42/43 are the last filled)
                    sprTrading_Sheet1.Cells[42, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.TurnoverFutureTrd);
                    sprTrading_Sheet1.Cells[43, ColNo].Text = Conversions.ToString(ITR3.TradingAccount.IncomeFutureTrd);
                }

                // ================================================================
                // Part A-OI  Profit & Loss Account
                // ================================================================
                sprPLAccount_Sheet1.Cells[0, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
                // The P&L block has no null guard. ITR3.PARTA_PL, CreditsToPL and OthIncome must
                // all be present, or the import stops here with a NullReferenceException. Rows 2
                // to 11 take the individual other-income heads in a fixed order.
                sprPLAccount_Sheet1.Cells[2, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.RentInc);
                sprPLAccount_Sheet1.Cells[3, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Comissions);
                sprPLAccount_Sheet1.Cells[4, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Dividends);
                sprPLAccount_Sheet1.Cells[5, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.InterestInc);
                sprPLAccount_Sheet1.Cells[6, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
                sprPLAccount_Sheet1.Cells[7, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
                sprPLAccount_Sheet1.Cells[8, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv);
                sprPLAccount_Sheet1.Cells[9, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct);
                sprPLAccount_Sheet1.Cells[10, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
                sprPLAccount_Sheet1.Cells[11, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome);

                // Itemised other income goes into dtPL_AOI and is labelled with the Tag of P&L row
                // 12. The three conditional blocks below append to the same table with the same
                // label, so all of them appear together as detail under that one row.
                if (!Information.IsNothing(ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls))
                {
                    foreach (OtherIncDtlsJSon item3 in ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                    {
                        System.Data.DataRow dr3 = dtPL_AOI.NewRow();
                        dr3["AssesseeNo"]  = intAssesseeNo;
                        dr3["AY"]          = strAY;
                        dr3["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                        dr3["Col1"]        = item3.NatureOfIncome;
                        dr3["Col2"]        = item3.Amount;
                        dr3["ITRType"]     = "ITR-3";
                        dtPL_AOI.Rows.Add(dr3);
                    }
                }

                // Conversion.Val parses the leading numeric part of the string, so "12abc" gives
                // 12 and text with no leading number gives 0. Taking Math.Abs makes the test
                // "non-zero" rather than "positive". For example, "-500" passes (500 > 0) and is
                // stored as -500, while "0" or blank text is skipped and adds no row.
                if (!Information.IsNothing(ITR3.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack) &&
                    Math.Abs(Conversion.Val(ITR3.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack)) > 0.0)
                {
                    // Unlike the list items, this row uses a fixed English label in Col1 because
                    // the JSON holds only an amount for this item. Col2 stores the parsed double
                    // from Val rather than the original string.
                    System.Data.DataRow dr4 = dtPL_AOI.NewRow();
                    dr4["AssesseeNo"]  = intAssesseeNo;
                    dr4["AY"]          = strAY;
                    dr4["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                    dr4["Col1"]        = "Liabilities written back";
                    dr4["Col2"]        = Conversion.Val(ITR3.PARTA_PL.CreditsToPL.OthIncome.LiabilityWrittenBack);
                    dr4["ITRType"]     = "ITR-3";
                    dtPL_AOI.Rows.Add(dr4);
                }

                // The same non-zero rule applies to interest due or received from a partnership
                // firm. A value of "0.00" parses to 0 and adds no row, while any other parsable
                // amount, positive or negative, adds exactly one row.
                if (!Information.IsNothing(ITR3.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest) &&
                    Math.Abs(Conversion.Val(ITR3.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest)) > 0.0)
                {
                    System.Data.DataRow dr5 = dtPL_AOI.NewRow();
                    dr5["AssesseeNo"]  = intAssesseeNo;
                    dr5["AY"]          = strAY;
                    dr5["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                    dr5["Col1"]        = "Amount of interest due or received from partnership firm";
                    dr5["Col2"]        = Conversion.Val(ITR3.PARTA_PL.CreditsToPL.OthIncome.AmtofInterest);
                    dr5["ITRType"]     = "ITR-3";
                    dtPL_AOI.Rows.Add(dr5);
                }

                // The same non-zero rule applies to remuneration due or received from a
                // partnership firm. Its row is appended last, after the list items and the
                // interest row, so it comes after them in dtPL_AOI.
                if (!Information.IsNothing(ITR3.PARTA_PL.CreditsToPL.OthIncome.AmtofRem) &&
                    Math.Abs(Conversion.Val(ITR3.PARTA_PL.CreditsToPL.OthIncome.AmtofRem)) > 0.0)
                {
                    System.Data.DataRow dr6 = dtPL_AOI.NewRow();
                    dr6["AssesseeNo"]  = intAssesseeNo;
                    dr6["AY"]          = strAY;
                    dr6["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                    dr6["Col1"]        = "Amount of remuneration due or received from partnership firm";
                    dr6["Col2"]        = Conversion.Val(ITR3.PARTA_PL.CreditsToPL.OthIncome.AmtofRem);
                    dr6["ITRType"]     = "ITR-3";
                    dtPL_AOI.Rows.Add(dr6);
                }

                // Row 12, the row whose Tag labels the dtPL_AOI detail rows, receives the
                // miscellaneous other income. Row 13 gets the other-income total and row 14 the
                // total credits, all taken from the JSON as given.
                sprPLAccount_Sheet1.Cells[12, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome);
                sprPLAccount_Sheet1.Cells[13, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome);
                sprPLAccount_Sheet1.Cells[14, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.TotCreditsToPL);
                // The debit side starts at row 15. Like the credits, it has no guard: DebitsToPL
                // and its nested EmployeeComp, Insurances, CommissionExpdrDtls, RoyalityDtls,
                // ProfessionalConstDtls, RatesTaxesPays and InterestExpdrtDtls objects must all be
                // present.
                sprPLAccount_Sheet1.Cells[15, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Freight);
                sprPLAccount_Sheet1.Cells[16, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ConsumptionOfStores);
                sprPLAccount_Sheet1.Cells[17, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PowerFuel);
                sprPLAccount_Sheet1.Cells[18, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RentExpdr);
                sprPLAccount_Sheet1.Cells[19, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RepairsBldg);
                sprPLAccount_Sheet1.Cells[20, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RepairMach);
                // Employee-compensation heads fill rows 22 to 31, and their total goes to row 32.
                // Row 21 above them is not written here.
                sprPLAccount_Sheet1.Cells[22, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.SalsWages);
                sprPLAccount_Sheet1.Cells[23, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.Bonus);
                sprPLAccount_Sheet1.Cells[24, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.MedExpReimb);
                sprPLAccount_Sheet1.Cells[25, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveEncash);
                sprPLAccount_Sheet1.Cells[26, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveTravelBenft);
                sprPLAccount_Sheet1.Cells[27, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToSuperAnnFund);
                sprPLAccount_Sheet1.Cells[28, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToPF);
                sprPLAccount_Sheet1.Cells[29, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToGratFund);
                sprPLAccount_Sheet1.Cells[30, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToOthFund);
                sprPLAccount_Sheet1.Cells[31, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.OthEmpBenftExpdr);
                sprPLAccount_Sheet1.Cells[32, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.TotEmployeeComp);

                // The comparison is ordinal-cased (ignoreCase is false), so only an exact "Y"
                // shows "Yes". Values such as "y", "N", an empty string or null all show "No".
                // string.Compare treats null as less than "Y" instead of throwing, so a missing
                // flag also shows "No".
                if (string.Compare(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
                    sprPLAccount_Sheet1.Cells[33, ColNo].Text = "Yes";
                else
                    sprPLAccount_Sheet1.Cells[33, ColNo].Text = "No";

                sprPLAccount_Sheet1.Cells[34, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AmtPaidToNonRes);
                // The four insurance heads fill rows 36 to 39, and their total goes to row 40.
                // Rows 41 to 46 then take the individual staff-welfare, entertainment,
                // hospitality, conference, sales-promotion and advertisement values.
                sprPLAccount_Sheet1.Cells[36, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.MedInsur);
                sprPLAccount_Sheet1.Cells[37, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.LifeInsur);
                sprPLAccount_Sheet1.Cells[38, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.KeyManInsur);
                sprPLAccount_Sheet1.Cells[39, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.OthInsur);
                sprPLAccount_Sheet1.Cells[40, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.TotInsurances);
                sprPLAccount_Sheet1.Cells[41, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.StaffWelfareExp);
                sprPLAccount_Sheet1.Cells[42, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Entertainment);
                sprPLAccount_Sheet1.Cells[43, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Hospitality);
                sprPLAccount_Sheet1.Cells[44, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Conference);
                sprPLAccount_Sheet1.Cells[45, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.SalePromoExp);
                sprPLAccount_Sheet1.Cells[46, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Advertisement);
                // Commission, royalty and professional-consultancy costs each take a three-row
                // group: non-resident other company, others, then total. The groups sit at rows
                // 48–50, 52–54 and 56–58, each starting after a skipped row.
                sprPLAccount_Sheet1.Cells[48, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[49, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Others);
                sprPLAccount_Sheet1.Cells[50, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Total);
                sprPLAccount_Sheet1.Cells[52, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[53, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Others);
                sprPLAccount_Sheet1.Cells[54, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Total);
                sprPLAccount_Sheet1.Cells[56, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[57, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Others);
                sprPLAccount_Sheet1.Cells[58, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Total);
                // Rows 59 to 69 take single expense heads in a fixed order, from hotel and
                // boarding through to donation.
                sprPLAccount_Sheet1.Cells[59, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.HotelBoardLodge);
                sprPLAccount_Sheet1.Cells[60, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.TravelExp);
                sprPLAccount_Sheet1.Cells[61, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ForeignTravelExp);
                sprPLAccount_Sheet1.Cells[62, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ConveyanceExp);
                sprPLAccount_Sheet1.Cells[63, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.TelephoneExp);
                sprPLAccount_Sheet1.Cells[64, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.GuestHouseExp);
                sprPLAccount_Sheet1.Cells[65, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ClubExp);
                sprPLAccount_Sheet1.Cells[66, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.FestivalCelebExp);
                sprPLAccount_Sheet1.Cells[67, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Scholarship);
                sprPLAccount_Sheet1.Cells[68, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Gift);
                sprPLAccount_Sheet1.Cells[69, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Donation);
                // Rates and taxes paid fill rows 71 to 80. Unlike the trading-account tax blocks,
                // this group includes a separate Cess row at 74, so row numbers here do not line
                // up with the trading sheet.
                sprPLAccount_Sheet1.Cells[71, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
                sprPLAccount_Sheet1.Cells[72, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
                sprPLAccount_Sheet1.Cells[73, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
                sprPLAccount_Sheet1.Cells[74, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.Cess);
                sprPLAccount_Sheet1.Cells[75, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
                sprPLAccount_Sheet1.Cells[76, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
                sprPLAccount_Sheet1.Cells[77, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
                sprPLAccount_Sheet1.Cells[78, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                sprPLAccount_Sheet1.Cells[79, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
                sprPLAccount_Sheet1.Cells[80, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
                sprPLAccount_Sheet1.Cells[81, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.AuditFee);

                // Other Expenses details
                if (!Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls))
                {
                    // Other expense entries go into dtPL_OthEx, with the expense nature in Col1
                    // and the amount in Col2. The element type is the nested
                    // DebitstoplJSon.OtherExpensesDtlsJson class, and the Description comes from
                    // the Tag of row 82, which receives the OtherExpenses total right after the
                    // loop.
                    foreach (DebitstoplJSon.OtherExpensesDtlsJson item4 in ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls)
                    {
                        System.Data.DataRow dr7 = dtPL_OthEx.NewRow();
                        dr7["AssesseeNo"]  = intAssesseeNo;
                        dr7["AY"]          = strAY;
                        dr7["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                        dr7["Col1"]        = item4.ExpenseNature;
                        dr7["Col2"]        = item4.Amount;
                        dr7["ITRType"]     = "ITR-3";
                        dtPL_OthEx.Rows.Add(dr7);
                    }
                }

                sprPLAccount_Sheet1.Cells[82, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.OtherExpenses);

                // Bad Debt details
                if (!Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls))
                {
                    // Each bad-debt item with a PAN becomes a row in dtPL_BadD. Its column order
                    // is PAN in Col1, Amount in Col2 and Aadhaar in Col3, with the amount placed
                    // between the two identifiers.
                    if (!Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls))
                    {
                        foreach (BadDebtAmtDtlsJSon item5 in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls)
                        {
                            System.Data.DataRow dr8 = dtPL_BadD.NewRow();
                            dr8["AssesseeNo"]  = intAssesseeNo;
                            dr8["AY"]          = strAY;
                            dr8["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
                            dr8["Col1"]        = item5.PAN;
                            dr8["Col2"]        = item5.Amount;
                            dr8["Col3"]        = item5.Aadhaar;
                            dr8["ITRType"]     = "ITR-3";
                            dtPL_BadD.Rows.Add(dr8);
                        }
                    }

                    // The bad-debt total for row 83 is written only inside the BadDebtDtls guard,
                    // so a missing BadDebtDtls leaves row 83 unchanged.
                    sprPLAccount_Sheet1.Cells[83, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtlsTotal);
                }

                // Others PAN Not Available details
                if (!Information.IsNothing(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl))
                {
                    // Bad-debt items without a PAN carry a full address, which is spread over Col1
                    // to Col9 of dtPL_OthBadD, with the amount in Col10. The Description is taken
                    // from the Tag of row 84.
                    foreach (OthersPANNotAvlblDtlJSon item6 in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        System.Data.DataRow dr9 = dtPL_OthBadD.NewRow();
                        dr9["AssesseeNo"]  = intAssesseeNo;
                        dr9["AY"]          = strAY;
                        dr9["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
                        dr9["Col1"]        = item6.Name;
                        dr9["Col2"]        = item6.FlatDoorBlockNumber;
                        dr9["Col3"]        = item6.PremisesBuildingName;
                        dr9["Col4"]        = item6.RoadStreetPostOffice;
                        dr9["Col5"]        = item6.AreaLocality;
                        dr9["Col6"]        = item6.TownCityDistrict;
                        // The state and country codes are not stored raw; they pass through
                        // DecodeState and GetCountryName, and the values those helpers return are
                        // what end up in Col7 and Col8.
                        dr9["Col7"]        = DecodeState(item6.StateCode);
                        dr9["Col8"]        = GetCountryName(item6.CountryCode);
                        dr9["Col9"]        = item6.PinCode;
                        // Col9 first receives the PIN code. When that value parses to zero, for
                        // example "0" or text with no leading digits, the ZipCode overwrites it. A
                        // single column therefore holds either the domestic PIN or the foreign ZIP
                        // code.
                        if (Conversion.Val(item6.PinCode) == 0.0)
                            dr9["Col9"] = item6.ZipCode;
                        dr9["Col10"] = item6.Amount;
                        // Row 84 has no total in the JSON, so it is built up item by item. The
                        // current cell Value is parsed with Val, the item's amount is added, and
                        // the sum is written back. Because the sum starts from whatever the cell
                        // already holds, a cell holding 1500 followed by items of 2500 and 1000
                        // ends at 5000.
                        sprPLAccount_Sheet1.Cells[84, ColNo].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, ColNo].Value)) + Conversion.Val(item6.Amount));
                        dr9["ITRType"] = "ITR-3";
                        dtPL_OthBadD.Rows.Add(dr9);
                    }
                }

                // Row 85 takes the amount for others below the threshold and row 86 the overall
                // bad-debt figure. Rows 87 to 89 then take provision for bad debts, other
                // provisions and PBIDTA, all as given in the JSON.
                sprPLAccount_Sheet1.Cells[85, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersAmtLt1Lakh);
                sprPLAccount_Sheet1.Cells[86, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebt);
                sprPLAccount_Sheet1.Cells[87, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProvForBadDoubtDebt);
                sprPLAccount_Sheet1.Cells[88, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.OthProvisionsExpdr);
                sprPLAccount_Sheet1.Cells[89, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PBIDTA);
                // Interest expenditure follows the same non-resident / others / total pattern as
                // commission and royalty, in rows 91 to 93. Depreciation goes to row 94 and profit
                // before tax to row 95.
                sprPLAccount_Sheet1.Cells[91, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[92, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.Others);
                sprPLAccount_Sheet1.Cells[93, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.InterestExpdr);
                sprPLAccount_Sheet1.Cells[94, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.DepreciationAmort);
                sprPLAccount_Sheet1.Cells[95, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PBT);
                // The tax-provision and appropriation figures fill rows 96 to 102, from
                // current-tax provision through to the balance transferred to the proprietor's
                // account. TaxProvAppr is read without a guard and must be present.
                sprPLAccount_Sheet1.Cells[96, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvForCurrTax);
                sprPLAccount_Sheet1.Cells[97, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvDefTax);
                sprPLAccount_Sheet1.Cells[98, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProfitAfterTax);
                sprPLAccount_Sheet1.Cells[99, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.BalBFPrevYr);
                sprPLAccount_Sheet1.Cells[100, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.AmtAvlAppr);
                sprPLAccount_Sheet1.Cells[101, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.TrfToReserves);
                sprPLAccount_Sheet1.Cells[102, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProprietorAccBalTrf);

                // ================================================================
                // Part A-OI  Presumptive Income 44AD
                // ================================================================
                if (!Information.IsNothing(ITR3.PARTA_PL.PersumptiveInc44AD))
                {
                    // Within 44AD, the rows do not follow the field order. The overall gross
                    // turnover goes to row 107, below its bank, cash and other-mode parts in rows
                    // 104 to 106. The total presumptive income goes to row 111, below its 6% and
                    // 8% parts in rows 109 and 110.
                    sprPLAccount_Sheet1.Cells[107, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt);
                    sprPLAccount_Sheet1.Cells[104, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank);
                    sprPLAccount_Sheet1.Cells[105, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash);
                    sprPLAccount_Sheet1.Cells[106, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode);
                    sprPLAccount_Sheet1.Cells[111, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD);
                    sprPLAccount_Sheet1.Cells[109, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per);
                    sprPLAccount_Sheet1.Cells[110, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per);
                }

                // Nature of business 44AD
                if (!Information.IsNothing(ITR3.PARTA_PL.NatOfBus44AD))
                {
                    // The write position is computed from the sheet's NonEmptyRowCount, which is
                    // treated as the index just past the existing data. For example, three filled
                    // rows give index 3. The cast to short is checked and throws if the count
                    // exceeds 32767; a negative result is clamped to 0.
                    short iRow44AD = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
                    if (iRow44AD < 0) iRow44AD = 0;
                    // If the chosen index is on or past the last row, one row is added to the
                    // sheet. For example, with RowCount 4 and index 3, the test 3 >= 3 passes and
                    // RowCount becomes 5.
                    if (iRow44AD >= (sprBusinessActivity_Sheet1.RowCount - 1))
                        sprBusinessActivity_Sheet1.RowCount++;

                    // Columns 0 to 2 receive the business code, name and description. Column 3
                    // holds a section label ("44AD" here), which is how entries from the three
                    // presumptive sections are told apart on the shared business-activity sheet.
                    foreach (NatOfBus44ADJSon item7 in ITR3.PARTA_PL.NatOfBus44AD)
                    {
                        sprBusinessActivity_Sheet1.Cells[iRow44AD, 0].Text = item7.CodeAD;
                        sprBusinessActivity_Sheet1.Cells[iRow44AD, 1].Text = item7.NameOfBusiness;
                        sprBusinessActivity_Sheet1.Cells[iRow44AD, 2].Text = item7.Description;
                        sprBusinessActivity_Sheet1.Cells[iRow44AD, 3].Text = "44AD";
                    }
                }

                // Presumptive Income 44ADA
                if (!Information.IsNothing(ITR3.PARTA_PL.PersumptiveInc44ADA))
                {
                    // The 44ADA values fill rows 113 to 117 in field order: the bank, cash and
                    // other-mode receipts, then the gross receipt, then the total presumptive
                    // income.
                    sprPLAccount_Sheet1.Cells[113, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA);
                    sprPLAccount_Sheet1.Cells[114, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA);
                    sprPLAccount_Sheet1.Cells[115, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA);
                    sprPLAccount_Sheet1.Cells[116, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsReceipt);
                    sprPLAccount_Sheet1.Cells[117, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA);
                }

                // Nature of business 44ADA
                if (!Information.IsNothing(ITR3.PARTA_PL.NatOfBus44ADA))
                {
                    // The position is recomputed from NonEmptyRowCount rather than carried over
                    // from the 44AD block. This means it reflects whatever the 44AD block has
                    // already written to the sheet.
                    short iRow44ADA = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
                    if (iRow44ADA < 0) iRow44ADA = 0;
                    if (iRow44ADA >= (sprBusinessActivity_Sheet1.RowCount - 1))
                        sprBusinessActivity_Sheet1.RowCount++;

                    foreach (NatOfBus44ADAJSon item8 in ITR3.PARTA_PL.NatOfBus44ADA)
                    {
                        sprBusinessActivity_Sheet1.Cells[iRow44ADA, 0].Text = item8.CodeADA;
                        sprBusinessActivity_Sheet1.Cells[iRow44ADA, 1].Text = item8.NameOfBusiness;
                        sprBusinessActivity_Sheet1.Cells[iRow44ADA, 2].Text = item8.Description;
                        sprBusinessActivity_Sheet1.Cells[iRow44ADA, 3].Text = "44ADA";
                    }
                }

                // Nature of business 44AE
                if (!Information.IsNothing(ITR3.PARTA_PL.NatOfBus44AE))
                {
                    // The same computation is repeated for 44AE, again starting from the sheet's
                    // current NonEmptyRowCount and adding one row when the index would fall on the
                    // last row.
                    short iRow44AE = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
                    if (iRow44AE < 0) iRow44AE = 0;
                    if (iRow44AE >= (sprBusinessActivity_Sheet1.RowCount - 1))
                        sprBusinessActivity_Sheet1.RowCount++;

                    foreach (NatOfBus44AEJSon item9 in ITR3.PARTA_PL.NatOfBus44AE)
                    {
                        sprBusinessActivity_Sheet1.Cells[iRow44AE, 0].Text = item9.CodeAE;
                        sprBusinessActivity_Sheet1.Cells[iRow44AE, 1].Text = item9.NameOfBusiness;
                        sprBusinessActivity_Sheet1.Cells[iRow44AE, 2].Text = item9.Description;
                        sprBusinessActivity_Sheet1.Cells[iRow44AE, 3].Text = "44AE";
                    }
                }

                // Goods 44AE (truck) details
                if (!Information.IsNothing(ITR3.PARTA_PL.GoodsDtlsUs44AE))
                {
                    // Each goods carriage under 44AE becomes a row in dtPL_44AE. Col1 to Col5 hold
                    // the registration number, the owned/leased/hired flag, the tonnage, the
                    // holding period and the presumptive income, labelled with the Tag of row 118.
                    foreach (GoodsDtlsUs44AEJSon item10 in ITR3.PARTA_PL.GoodsDtlsUs44AE)
                    {
                        System.Data.DataRow dr10 = dtPL_44AE.NewRow();
                        dr10["AssesseeNo"]  = intAssesseeNo;
                        dr10["AY"]          = strAY;
                        dr10["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[118, 5].Tag);
                        dr10["Col1"]        = item10.RegNumberGoodsCarriage;
                        dr10["Col2"]        = item10.OwnedLeasedHiredFlag;
                        dr10["Col3"]        = item10.TonnageCapacity;
                        dr10["Col4"]        = item10.HoldingPeriod;
                        dr10["Col5"]        = item10.PresumptiveIncome;
                        dr10["ITRType"]     = "ITR-3";
                        dtPL_44AE.Rows.Add(dr10);
                    }

                    // The 44AE total comes from PARTA_PL.TotalPrsumptvIncUs44EGoods, not from
                    // GoodsDtlsUs44AE. It is written only when the details list exists, so a
                    // missing list leaves row 118 unchanged even if a total is present.
                    sprPLAccount_Sheet1.Cells[118, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TotalPrsumptvIncUs44EGoods);
                }

                // No books of account
                sprPLAccount_Sheet1.Cells[120, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
                // NoBooksOfAccPL has no guard and must be present. The business figures fill rows
                // 120 to 125: the gross receipt, its split by payee/bank mode and other mode, then
                // gross profit, expenses and net profit.
                sprPLAccount_Sheet1.Cells[121, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode);
                sprPLAccount_Sheet1.Cells[122, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode);
                sprPLAccount_Sheet1.Cells[123, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfit);
                sprPLAccount_Sheet1.Cells[124, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.Expenses);
                sprPLAccount_Sheet1.Cells[125, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfit);

                // The profession figures repeat the same six-row pattern in rows 127 to 132,
                // reading the fields with the Prf suffix. Row 133 takes the combined
                // business-and-profession total.
                sprPLAccount_Sheet1.Cells[127, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf);
                sprPLAccount_Sheet1.Cells[128, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf);
                sprPLAccount_Sheet1.Cells[129, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf);
                sprPLAccount_Sheet1.Cells[130, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf);
                sprPLAccount_Sheet1.Cells[131, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.ExpensesPrf);
                sprPLAccount_Sheet1.Cells[132, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfitPrf);
                sprPLAccount_Sheet1.Cells[133, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession);

                // ================================================================
                // Part A-OI  Specific Activity
                // ================================================================
                sprPLAccount_Sheet1.Cells[135, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.TurnverFrmSpecActivity);
                // Rows 135 to 138 take the specific-activity turnover, gross profit, expenditure
                // and net income. These are read directly from PARTA_PL rather than from a nested
                // object.
                sprPLAccount_Sheet1.Cells[136, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.GrossProfit);
                sprPLAccount_Sheet1.Cells[137, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.Expenditure);
                sprPLAccount_Sheet1.Cells[138, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NetIncomeFrmSpecActivity);

                // ================================================================
                // Part A-OI  Non-Resident
                // ================================================================
                if (!Information.IsNothing(ITR3.PARTA_PL.NonResidentPL))
                {
                    // Only two values of the non-resident block are imported: the gross receipt to
                    // row 140 and the net profit to row 146. The rows in between are left as they
                    // are.
                    sprPLAccount_Sheet1.Cells[140, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NonResidentPL.GrossReceipt);
                    sprPLAccount_Sheet1.Cells[146, ColNo].Text = Conversions.ToString(ITR3.PARTA_PL.NonResidentPL.NetProfit);
                }
            }
        }
    }
}
