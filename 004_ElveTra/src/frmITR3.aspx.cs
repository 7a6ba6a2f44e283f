/*
 * Loads the profit-and-loss portion of an already deserialized ITR-3 object into this form: scalar
 * figures become text in column 6 of the manufacturing, trading and profit-and-loss grid sheets.
 * Each repeating detail list becomes one DataRow per item in a matching DataTable, stamped with
 * the assessee number and assessment year from TPITRMod1 and labelled with the Tag of the grid row
 * holding that list's total. Business-nature code lists are appended below the rows already
 * present in the business activity sheet. The ITR-3 object is only read, never changed. The tables
 * are never cleared here, so calling the import again appends the same detail rows a second time.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        #region Part_A_PL

        /// <summary>
        /// Walks the manufacturing account, trading account and PARTA_PL sections in that order,
        /// writing each figure to a fixed row of column 6 and each list item to a DataTable row.
        /// The manufacturing and trading sections and several nested groups are skipped when null.
        /// PARTA_PL, CreditsToPL, OthIncome, DebitsToPL, EmployeeComp, Insurances, the commission,
        /// royalty, professional and interest detail groups, RatesTaxesPays, TaxProvAppr and
        /// NoBooksOfAccPL are dereferenced directly, so the caller must supply all of them.
        /// TPITRMod1.intAssesseeNo and TPITRMod1.strAY must be set before the call, because every
        /// detail row copies them.
        /// </summary>
        private void ImportPartA_PL(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Column 6 is the value column on every sheet written here. Column 5 of the same rows
            // carries the Tag objects that the detail loops copy into their Description field, so
            // the two columns must stay aligned with the sheet layout.
            int col = 6;

            // The whole manufacturing block is optional; when it is null, rows 1 to 24 of the
            // manufacturing sheet keep whatever they held before the call.
            if (ITR3.ManufacturingAccount != null)
            {
                // Each figure is converted with the Visual Basic runtime Conversions.ToString and
                // stored as cell text, so the sheet receives strings rather than numeric values.
                sprManuAc_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckRawMat);
                sprManuAc_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs);
                sprManuAc_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OpngInvntryTotal);
                sprManuAc_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.Purchases);
                sprManuAc_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectWages);
                sprManuAc_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DirectExpenses);
                sprManuAc_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.CarriageInward);
                sprManuAc_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.PowerAndFuel);
                sprManuAc_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.OthDirectExpenses);
                sprManuAc_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.IndirectWages);
                sprManuAc_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryRentAndRates);
                sprManuAc_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryInsurance);
                sprManuAc_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower);
                sprManuAc_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses);
                sprManuAc_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery);
                sprManuAc_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads);

                // The grand total of the debit side is taken as supplied in the JSON; it is not
                // recomputed from the cells above.
                sprManuAc_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc);

                // Closing stock comes from a separate ClosingStock group, so that group is
                // dereferenced here without its own null check.
                sprManuAc_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial);
                sprManuAc_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs);
                sprManuAc_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.ClosingStock.ClsngStckTotal);
                // Cost of goods produced sits directly on ManufacturingAccount rather than in
                // either sub-group, and it is copied as given, not derived from the opening and
                // closing figures.
                sprManuAc_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR3.ManufacturingAccount.CostOfGoodsPrdcd);

            }

            // col is never changed above, so this assignment leaves it at 6 for the trading and
            // profit-and-loss sheets as well.
            col = 6;

            // Like the manufacturing block, the trading account is optional, and every
            // trading-sheet row stays untouched when it is absent.
            if (ITR3.TradingAccount != null)
            {
                sprTrading_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR3.TradingAccount.SaleOfGoods);
                sprTrading_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR3.TradingAccount.SaleOfServices);

                // Other operating revenue is an itemised list; each item becomes a row in
                // dtPL_TR_OOR, while the sheet itself only shows the total written after the loop.
                if (ITR3.TradingAccount.OtherOperatingRevenueDtls != null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.OtheroperatingrevenuedtlJSon item in ITR3.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        // NewRow takes its columns from dtPL_TR_OOR, so AssesseeNo, AY,
                        // Description, Col1, Col2 and ITRType must exist in that table's schema or
                        // the indexer assignments below will throw.
                        DataRow dtrw = this.dtPL_TR_OOR.NewRow();

                        // These two values come from shared static state in TPITRMod1, which ties
                        // each imported detail row to the current assessee and assessment year.
                        dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtrw["AY"] = TPITRMod1.strAY;
                        // The Tag on column 5 of row 4, the row that shows the operating revenue
                        // total, labels the detail row so it can be matched back to that sheet
                        // line.
                        dtrw["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                        dtrw["Col1"] = item.OperatingRevenueName;
                        // The amount is stored as the raw JSON value, not converted to text as the
                        // cell values are, so the column type of Col2 governs how it is held.
                        dtrw["Col2"] = item.OperatingRevenueAmt;
                        dtrw["ITRType"] = "ITR-3";

                        this.dtPL_TR_OOR.Rows.Add(dtrw);

                    }
                }

                // The total is the JSON figure and is not summed from the items just added to
                // dtPL_TR_OOR; the two can therefore differ if the source data is inconsistent.
                sprTrading_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR3.TradingAccount.OperatingRevenueTotal);

                sprTrading_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR3.TradingAccount.SalesGrossReceiptsTotal);

                sprTrading_Sheet1.Cells[6, col].Text = Conversions.ToString(ITR3.TradingAccount.GrossRcptFromProfession);
                // When the excise, customs and VAT group is missing, rows 8 to 16 are left as they
                // were, while the surrounding trading rows are still written.
                if (ITR3.TradingAccount.ExciseCustomsVAT != null)
                {
                    sprTrading_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionExciseDuty);
                    sprTrading_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.ServiceTax);
                    sprTrading_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.VATorSaleTax);
                    sprTrading_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax);
                    sprTrading_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax);
                    sprTrading_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax);
                    sprTrading_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                    sprTrading_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess);
                    sprTrading_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR3.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT);
                }

                // Revenue from operations, closing stock and the credit-side total are each copied
                // directly from the JSON, one per row from 17 to 19.
                sprTrading_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR3.TradingAccount.TotRevenueFrmOperations);

                sprTrading_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR3.TradingAccount.ClsngStckOfFinishedStcks);

                sprTrading_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.TradingAccount.TardingAccTotCred);

                sprTrading_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR3.TradingAccount.OpngStckOfFinishedStcks);
                sprTrading_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR3.TradingAccount.Purchases);
                sprTrading_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR3.TradingAccount.DirectExpenses);
                sprTrading_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR3.TradingAccount.CarriageInward);
                sprTrading_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR3.TradingAccount.PowerAndFuel);

                // Other direct expense items go to dtPL_TR_ODE, labelled with the Tag of row 25,
                // the row that receives DirectExpensesTotal just after this loop.
                if (ITR3.TradingAccount.OtherIncDtls != null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.OtherincdtlJSon item in ITR3.TradingAccount.OtherIncDtls)
                    {
                        DataRow dtrw = this.dtPL_TR_ODE.NewRow();

                        dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtrw["AY"] = TPITRMod1.strAY;
                        // Row 25 column 5 is used because row 25 is where the direct expenses
                        // total is written, so the detail rows and the total share one label.
                        dtrw["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                        dtrw["Col1"] = item.NatureOfIncome;
                        dtrw["Col2"] = item.Amount;
                        dtrw["ITRType"] = "ITR-3";

                        this.dtPL_TR_ODE.Rows.Add(dtrw);

                    }
                }

                // Written after the loop, but the loop never touches the sheet, so the order
                // between these two steps does not matter.
                sprTrading_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR3.TradingAccount.DirectExpensesTotal);
                // Only the DutyTaxPay wrapper is null-checked; its inner ExciseCustomsVAT group is
                // read directly for rows 28 to 39 and must be present whenever the wrapper is.
                if (ITR3.TradingAccount.DutyTaxPay != null)
                {
                    sprTrading_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                    sprTrading_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                    sprTrading_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                    sprTrading_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                    sprTrading_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                    sprTrading_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                    sprTrading_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                    sprTrading_Sheet1.Cells[35, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                    sprTrading_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                    sprTrading_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                    sprTrading_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                    sprTrading_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR3.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
                }

                // Rows 40 to 43 carry the cost of goods taken from the manufacturing account,
                // gross profit and intraday trading figures, each as supplied.
                sprTrading_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR3.TradingAccount.GoodsCostPrdcdFrmMA);

                sprTrading_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR3.TradingAccount.GrossProfitFrmBusProf);

                sprTrading_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR3.TradingAccount.TurnoverIntradayTrd);

                sprTrading_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR3.TradingAccount.IncomeIntradayTrd);
            }

            // From here on the profit-and-loss sheet is filled unconditionally; this and the
            // following rows throw if PARTA_PL or CreditsToPL is null.
            sprPLAccount_Sheet1.Cells[0, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);




            // Rows 2 to 11 hold the individual other-income heads. Row 1 is not written by this
            // method.
            sprPLAccount_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.RentInc);
            sprPLAccount_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Comissions);
            sprPLAccount_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.Dividends);
            sprPLAccount_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.InterestInc);
            sprPLAccount_Sheet1.Cells[6, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
            sprPLAccount_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
            sprPLAccount_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv);
            sprPLAccount_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct);
            sprPLAccount_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
            sprPLAccount_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome);



            // Itemised other income goes to dtPL_AOI, labelled with the Tag of row 12, the row
            // that receives MiscOthIncome just after the loop.
            if (ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls != null)
            {
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.OtherIncDtlsJSon item in ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    DataRow dtrw = this.dtPL_AOI.NewRow();

                    dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrw["AY"] = TPITRMod1.strAY;
                    // The Description is an object Tag, not text from the cell, so whatever type
                    // was placed in the Tag is what the DataRow receives.
                    dtrw["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    dtrw["Col1"] = item.NatureOfIncome;
                    dtrw["Col2"] = item.Amount;
                    dtrw["ITRType"] = "ITR-3";

                    this.dtPL_AOI.Rows.Add(dtrw);
                }
            }

            // Row 13 is the total of other income and row 14 the total credits, both copied from
            // the JSON and not recomputed from rows 0 to 12.
            sprPLAccount_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome);
            sprPLAccount_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome);
            sprPLAccount_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR3.PARTA_PL.CreditsToPL.TotCreditsToPL);


            // The debit side starts at row 15, with single expense heads on rows 15 to 20 before
            // the employee compensation group.
            sprPLAccount_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Freight);
            sprPLAccount_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ConsumptionOfStores);
            sprPLAccount_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PowerFuel);
            sprPLAccount_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RentExpdr);
            sprPLAccount_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RepairsBldg);
            sprPLAccount_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RepairMach);


            // Employee compensation occupies rows 22 to 34; its total on row 32 is copied, not
            // summed from rows 22 to 31.
            sprPLAccount_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.SalsWages);
            sprPLAccount_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.Bonus);
            sprPLAccount_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.MedExpReimb);
            sprPLAccount_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveEncash);
            sprPLAccount_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveTravelBenft);
            sprPLAccount_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToSuperAnnFund);
            sprPLAccount_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToPF);
            sprPLAccount_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToGratFund);
            sprPLAccount_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToOthFund);
            sprPLAccount_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.OthEmpBenftExpdr);
            sprPLAccount_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.TotEmployeeComp);
            // Only the exact string Y shows as Yes; N, an empty string, null or any other value
            // all show as No.
            if (ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AnyCompPaidToNonRes == "Y")
            {
                sprPLAccount_Sheet1.Cells[33, col].Text = "Yes";
            }
            else
            {
                sprPLAccount_Sheet1.Cells[33, col].Text = "No";
            }
            // The non-resident amount is written whatever the flag above says, so row 34 can hold
            // a figure even when row 33 shows No.
            sprPLAccount_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AmtPaidToNonRes);
            // Insurance heads and their total fill rows 36 to 40 from the Insurances group, which
            // is read without a null check.
            sprPLAccount_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.MedInsur);
            sprPLAccount_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.LifeInsur);
            sprPLAccount_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.KeyManInsur);
            sprPLAccount_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.OthInsur);
            sprPLAccount_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Insurances.TotInsurances);

            sprPLAccount_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.StaffWelfareExp);
            sprPLAccount_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Entertainment);
            sprPLAccount_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Hospitality);
            sprPLAccount_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Conference);
            sprPLAccount_Sheet1.Cells[45, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.SalePromoExp);
            sprPLAccount_Sheet1.Cells[46, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Advertisement);
            // Commission, royalty and professional fees each fill a three-row block of
            // non-resident, others and total, starting at rows 48, 52 and 56 and each followed by
            // a one-row gap.
            sprPLAccount_Sheet1.Cells[48, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[49, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Others);
            sprPLAccount_Sheet1.Cells[50, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Total);
            sprPLAccount_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[53, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Others);
            sprPLAccount_Sheet1.Cells[54, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Total);
            sprPLAccount_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Others);
            sprPLAccount_Sheet1.Cells[58, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Total);

            sprPLAccount_Sheet1.Cells[59, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.HotelBoardLodge);
            sprPLAccount_Sheet1.Cells[60, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.TravelExp);
            sprPLAccount_Sheet1.Cells[61, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ForeignTravelExp);
            sprPLAccount_Sheet1.Cells[62, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ConveyanceExp);
            sprPLAccount_Sheet1.Cells[63, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.TelephoneExp);
            sprPLAccount_Sheet1.Cells[64, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.GuestHouseExp);
            sprPLAccount_Sheet1.Cells[65, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ClubExp);
            sprPLAccount_Sheet1.Cells[66, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.FestivalCelebExp);
            sprPLAccount_Sheet1.Cells[67, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Scholarship);
            sprPLAccount_Sheet1.Cells[68, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Gift);
            sprPLAccount_Sheet1.Cells[69, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.Donation);
            // Rates and taxes paid fill rows 71 to 80 from the nested ExciseCustomsVAT group.
            // Unlike the trading account, this group also has a Cess line on row 74.
            sprPLAccount_Sheet1.Cells[71, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
            sprPLAccount_Sheet1.Cells[72, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
            sprPLAccount_Sheet1.Cells[73, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
            sprPLAccount_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.Cess);
            sprPLAccount_Sheet1.Cells[75, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
            sprPLAccount_Sheet1.Cells[76, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
            sprPLAccount_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
            sprPLAccount_Sheet1.Cells[78, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            sprPLAccount_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
            sprPLAccount_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
            // The audit fee on row 81 is the last scalar debit before the itemised other expenses.
            sprPLAccount_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.AuditFee);



            // Other expense items go to dtPL_OthEx, labelled with the Tag of row 82, where the
            // OtherExpenses total is written after the loop.
            if (ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls != null)
            {
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.DebitstoplJSon.OtherExpensesDtlsJson item in ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls)
                {
                    DataRow dtrw = this.dtPL_OthEx.NewRow();

                    dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrw["AY"] = TPITRMod1.strAY;
                    // Row 82 column 5 matches the total row written just below, keeping the detail
                    // rows and the summary line under the same label.
                    dtrw["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                    dtrw["Col1"] = item.ExpenseNature;
                    dtrw["Col2"] = item.Amount;
                    dtrw["ITRType"] = "ITR-3";

                    this.dtPL_OthEx.Rows.Add(dtrw);

                }
            }

            // The other expenses total is copied as given and is not the sum of the items added to
            // dtPL_OthEx.
            sprPLAccount_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.OtherExpenses);
            // Bad debts with a PAN are itemised only when both the group and its amount list are
            // present; the group total on row 83 is written whenever the group itself exists.
            if (ITR3.PARTA_PL.DebitsToPL.BadDebtDtls != null)
            {
                if (ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls != null)
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.BadDebtAmtDtlsJSon item in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls)
                    {
                        DataRow dtrw = this.dtPL_BadD.NewRow();

                        dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dtrw["AY"] = TPITRMod1.strAY;
                        // Each item records PAN, amount and Aadhaar in Col1 to Col3, so dtPL_BadD
                        // needs a Col3 column that the simpler detail tables do not use.
                        dtrw["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                        dtrw["Col1"] = item.PAN;
                        dtrw["Col2"] = item.Amount;
                        dtrw["Col3"] = item.Aadhaar;
                        dtrw["ITRType"] = "ITR-3";

                        this.dtPL_BadD.Rows.Add(dtrw);

                    }
                }
                // Row 83 takes the supplied total even when the item list was null and no rows
                // were added.
                sprPLAccount_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtlsTotal);
            }

            // Bad debts where the PAN is not available are itemised with a full address into
            // dtPL_OthBadD. Their amounts are also summed into row 84 inside the loop, because the
            // JSON gives no total for this list.
            if (ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl != null)
            {
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.OthersPANNotAvlblDtlJSon item in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl)
                {
                    DataRow dtrw = this.dtPL_OthBadD.NewRow();

                    dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrw["AY"] = TPITRMod1.strAY;
                    // The label comes from row 84, the same row that accumulates the running sum
                    // of these amounts.
                    dtrw["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                    dtrw["Col1"] = item.Name;
                    dtrw["Col2"] = item.FlatDoorBlockNumber;
                    dtrw["Col3"] = item.PremisesBuildingName;
                    dtrw["Col4"] = item.RoadStreetPostOffice;
                    dtrw["Col5"] = item.AreaLocality;
                    dtrw["Col6"] = item.TownCityDistrict;
                    // State and country codes are passed through TPITRMod1.DecodeState and
                    // TPITRMod1.GetCountryName before storing, so Col7 and Col8 hold whatever
                    // those helpers return rather than the raw codes.
                    dtrw["Col7"] = TPITRMod1.DecodeState(item.StateCode);
                    dtrw["Col8"] = TPITRMod1.GetCountryName(item.CountryCode);
                    dtrw["Col9"] = item.PinCode;
                    // Conversion.Val reads the leading numeric part of the PIN and returns 0 when
                    // there is none, so a missing, empty, zero or non-numeric PIN makes Col9 fall
                    // back to the ZipCode value instead.
                    if (Conversion.Val((object)item.PinCode) == 0)
                    {
                        dtrw["Col9"] = item.ZipCode;
                    }
                    // Col10 holds the amount, the last of the ten columns this table needs beyond
                    // AssesseeNo, AY, Description and ITRType.
                    dtrw["Col10"] = item.Amount;

                    // The running total adds to whatever row 84 already holds, so any value left
                    // in the cell before the import is carried into the result. Starting from 0,
                    // two items of 40000 and 25000 leave the text 65000; calling the import twice
                    // without clearing the cell doubles the figure.
                    sprPLAccount_Sheet1.Cells[84, col].Text = System.Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[84, col].Value) + Conversion.Val((object)item.Amount));

                    dtrw["ITRType"] = "ITR-3";

                    this.dtPL_OthBadD.Rows.Add(dtrw);

                }
            }

            // Rows 85 and 86 read BadDebtDtls directly, outside the null check above, and take the
            // under-one-lakh amount and overall bad debt from the JSON.
            sprPLAccount_Sheet1.Cells[85, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersAmtLt1Lakh);
            sprPLAccount_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebt);
            sprPLAccount_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.ProvForBadDoubtDebt);
            sprPLAccount_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.OthProvisionsExpdr);
            // PBIDTA on row 89, the interest block on rows 91 to 93, depreciation on row 94 and
            // profit before tax on row 95 are all copied, not derived from earlier rows.
            sprPLAccount_Sheet1.Cells[89, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PBIDTA);
            sprPLAccount_Sheet1.Cells[91, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.NonResOtherCompany);
            sprPLAccount_Sheet1.Cells[92, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.Others);
            sprPLAccount_Sheet1.Cells[93, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.InterestExpdr);
            sprPLAccount_Sheet1.Cells[94, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, col].Text = Conversions.ToString(ITR3.PARTA_PL.DebitsToPL.PBT);

            // Tax provisions and appropriations fill rows 96 to 102 from TaxProvAppr, again as
            // supplied figures.
            sprPLAccount_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.AmtAvlAppr);
            sprPLAccount_Sheet1.Cells[101, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.TrfToReserves);
            sprPLAccount_Sheet1.Cells[102, col].Text = Conversions.ToString(ITR3.PARTA_PL.TaxProvAppr.ProprietorAccBalTrf);

            // The presumptive income block is optional. Its values are written out of row order:
            // gross turnover goes to row 107, its bank, cash and other-mode parts to rows 104 to
            // 106, the total to row 111 and the 6 and 8 per cent parts to rows 109 and 110.
            if (ITR3.PARTA_PL.PersumptiveInc44AD != null)
            {
                sprPLAccount_Sheet1.Cells[107, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt);
                sprPLAccount_Sheet1.Cells[104, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank);
                sprPLAccount_Sheet1.Cells[105, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash);
                sprPLAccount_Sheet1.Cells[106, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode);
                sprPLAccount_Sheet1.Cells[111, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD);
                sprPLAccount_Sheet1.Cells[109, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per);
                sprPLAccount_Sheet1.Cells[110, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per);
            }
            // Business codes listed under 44AD are appended to the business activity sheet rather
            // than written to fixed rows, with column 3 marking which list each row came from.
            if (ITR3.PARTA_PL.NatOfBus44AD != null)
            {
                // Writing starts at the row index equal to NonEmptyRowCount, so rows filled
                // earlier, including those from any list imported before this one, are not
                // overwritten. The count is cast to short before use.
                short i = (short)(sprBusinessActivity_Sheet1.NonEmptyRowCount);
                // The guard keeps the starting index at zero or above before it is used as a row
                // index.
                if (i < 0)
                {
                    i = 0;
                }
                // When the start index is at or beyond the last row, one extra row is added up
                // front. For example, with RowCount 3 and start index 2, RowCount becomes 4.
                if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
                }
                // Each item takes the next row. Continuing the example, two items land on rows 2
                // and 3, and the sheet is then 4 rows long.
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.NatOfBus44ADJSon item in ITR3.PARTA_PL.NatOfBus44AD)
                {
                    // The per-item growth makes room for lists longer than the rows available: at
                    // i equal to RowCount, the sheet is extended to exactly i plus 1 rows before
                    // writing.
                    if (i >= sprBusinessActivity_Sheet1.RowCount)
                    {
                        sprBusinessActivity_Sheet1.RowCount = i + 1;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = item.CodeAD;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = item.Description;
                    // Column 3 stores the section label so rows from the 44AD, 44ADA and 44AE
                    // lists can be told apart in one shared sheet.
                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
                    i++;
                }
            }

            // The 44ADA presumptive figures are optional and fill rows 113 to 117 in order, with
            // the total on row 117.
            if (ITR3.PARTA_PL.PersumptiveInc44ADA != null)
            {
                sprPLAccount_Sheet1.Cells[113, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA);
                sprPLAccount_Sheet1.Cells[114, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA);
                sprPLAccount_Sheet1.Cells[115, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA);
                sprPLAccount_Sheet1.Cells[116, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.GrsReceipt);
                sprPLAccount_Sheet1.Cells[117, col].Text = Conversions.ToString(ITR3.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA);
            }
            // The 44ADA codes use the same append logic as the 44AD list. NonEmptyRowCount is read
            // again here, so they normally follow any rows just written for 44AD.
            if (ITR3.PARTA_PL.NatOfBus44ADA != null)
            {
                // A fresh index is computed from the current sheet, not carried over from the
                // previous block, so the position depends on how many rows the sheet now reports
                // as non-empty.
                short i = (short)(sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (i < 0)
                {
                    i = 0;
                }
                if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
                }

                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.NatOfBus44ADAJSon item in ITR3.PARTA_PL.NatOfBus44ADA)
                {
                    if (i >= sprBusinessActivity_Sheet1.RowCount)
                    {
                        sprBusinessActivity_Sheet1.RowCount = i + 1;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = item.CodeADA;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = item.Description;
                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
                    i++;
                }
            }

            // The 44AE codes are appended the same way, after whatever the two previous blocks
            // added, and labelled 44AE in column 3.
            if (ITR3.PARTA_PL.NatOfBus44AE != null)
            {
                short i = (short)(sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (i < 0)
                {
                    i = 0;
                }
                if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1;
                }
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.NatOfBus44AEJSon item in ITR3.PARTA_PL.NatOfBus44AE)
                {
                    if (i >= sprBusinessActivity_Sheet1.RowCount)
                    {
                        sprBusinessActivity_Sheet1.RowCount = i + 1;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = item.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = item.Description;
                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
                    i++;
                }
            }

            // Goods carriage details under 44AE go to dtPL_44AE. The presumptive total on row 118
            // is written only when this list is present, so a missing list leaves row 118
            // unchanged.
            if (ITR3.PARTA_PL.GoodsDtlsUs44AE != null)
            {
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.GoodsDtlsUs44AEJSon item in ITR3.PARTA_PL.GoodsDtlsUs44AE)
                {
                    DataRow dtrw = this.dtPL_44AE.NewRow();

                    dtrw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dtrw["AY"] = TPITRMod1.strAY;
                    // Row 118 column 5 labels each vehicle row, matching the row that receives the
                    // total after the loop.
                    dtrw["Description"] = sprPLAccount_Sheet1.Cells[118, 5].Tag;
                    dtrw["Col1"] = item.RegNumberGoodsCarriage;
                    dtrw["Col2"] = item.OwnedLeasedHiredFlag;
                    dtrw["Col3"] = item.TonnageCapacity;
                    dtrw["Col4"] = item.HoldingPeriod;
                    dtrw["Col5"] = item.PresumptiveIncome;
                    dtrw["ITRType"] = "ITR-3";

                    this.dtPL_44AE.Rows.Add(dtrw);

                }
                // The total is taken from TotalPrsumptvIncUs44EGoods on PARTA_PL, not summed from
                // the PresumptiveIncome values stored in Col5.
                sprPLAccount_Sheet1.Cells[118, col].Text = Conversions.ToString(ITR3.PARTA_PL.TotalPrsumptvIncUs44EGoods);
            }

            // The no-books-of-account business figures fill rows 120 to 125 unconditionally, so
            // NoBooksOfAccPL must be present.
            sprPLAccount_Sheet1.Cells[120, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
            sprPLAccount_Sheet1.Cells[121, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode);
            sprPLAccount_Sheet1.Cells[122, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode);
            sprPLAccount_Sheet1.Cells[123, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfit);
            sprPLAccount_Sheet1.Cells[124, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.Expenses);
            sprPLAccount_Sheet1.Cells[125, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfit);


            // The profession counterparts, with the Prf suffix, fill rows 127 to 132. The combined
            // business and profession total goes to row 133, copied rather than added up.
            sprPLAccount_Sheet1.Cells[127, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf);
            sprPLAccount_Sheet1.Cells[128, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf);
            sprPLAccount_Sheet1.Cells[129, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf);
            sprPLAccount_Sheet1.Cells[130, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf);
            sprPLAccount_Sheet1.Cells[131, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.ExpensesPrf);
            sprPLAccount_Sheet1.Cells[132, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.NetProfitPrf);
            sprPLAccount_Sheet1.Cells[133, col].Text = Conversions.ToString(ITR3.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession);

            // The final block, rows 135 to 138, reads four scalar figures directly from PARTA_PL
            // for the specified activity; no grouping object is involved, so only PARTA_PL itself
            // must be non-null here.
            sprPLAccount_Sheet1.Cells[135, col].Text = Conversions.ToString(ITR3.PARTA_PL.TurnverFrmSpecActivity);
            sprPLAccount_Sheet1.Cells[136, col].Text = Conversions.ToString(ITR3.PARTA_PL.GrossProfit);
            sprPLAccount_Sheet1.Cells[137, col].Text = Conversions.ToString(ITR3.PARTA_PL.Expenditure);
            sprPLAccount_Sheet1.Cells[138, col].Text = Conversions.ToString(ITR3.PARTA_PL.NetIncomeFrmSpecActivity);
        }
        #endregion
    }
}
