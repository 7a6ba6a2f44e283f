/*
 * Copies an imported ITR-6 return's Ind AS financial statements into the form's spreadsheet grids
 * and detail tables. Manufacturing-account figures, trading-account figures, profit-and-loss
 * debits and credits, and other comprehensive income are written into column 5 of three Spread
 * sheets, each value on a fixed row. Repeating detail lists, such as other operating revenue,
 * other direct expenses, other income, other expenses, bad debts and other comprehensive income
 * items, do not fit a single cell. Each of their entries becomes a new row in a form-level
 * DataTable, stamped with the assessee number and assessment year from TPITRMod1 and with the
 * label Tag of the sheet row it belongs to.
 */
using FarPoint.Win.Spread;
using ElveTra.My;
using BriteRex.API21;
using System.ComponentModel;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads from ITR6 and never reassigns it, so the ref has no effect on the caller's
        /// variable. Every write goes to column idx of sprManu_Ac_Ind_Sheet1,
        /// spr_Trading_Ind_Sheet1 or sprIndPL_Sheet1, or appends to one of the dtPLIAS_ tables.
        /// None of these tables is cleared here, so calling the method twice for the same return
        /// appends each list entry a second time.
        /// </summary>
        private void ImportPartA_IndPL(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {

            // Zero-based Spread column that receives every imported figure. The label Tags used as
            // detail descriptions are read from columns 1 to 3 of the same rows.
            short idx = 5;

            // The manufacturing account is optional in the import, so the whole block is skipped
            // when it is absent and rows 1 to 24 of the manufacturing sheet keep whatever they
            // held before.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ManufacturingAccountIndAS))
            {
                // Opening inventory and direct and factory costs fill rows 1 to 19. Some fields
                // map out of visual order: DirectExpenses lands on row 10, after carriage, power
                // and other direct expenses on rows 7 to 9, and rows 6 and 11 are not written
                // here.
                sprManu_Ac_Ind_Sheet1.Cells[1, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat);
                sprManu_Ac_Ind_Sheet1.Cells[2, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs);
                sprManu_Ac_Ind_Sheet1.Cells[3, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal);
                sprManu_Ac_Ind_Sheet1.Cells[4, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases);
                sprManu_Ac_Ind_Sheet1.Cells[5, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages);
                // DirectExpenses is written to row 10, not row 6, so the rows on this sheet do not
                // follow the order of the JSON fields.
                sprManu_Ac_Ind_Sheet1.Cells[10, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[7, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward);
                sprManu_Ac_Ind_Sheet1.Cells[8, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel);
                sprManu_Ac_Ind_Sheet1.Cells[9, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[12, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages);
                sprManu_Ac_Ind_Sheet1.Cells[13, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates);
                sprManu_Ac_Ind_Sheet1.Cells[14, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance);
                sprManu_Ac_Ind_Sheet1.Cells[15, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower);
                sprManu_Ac_Ind_Sheet1.Cells[16, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[17, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery);
                sprManu_Ac_Ind_Sheet1.Cells[18, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads);
                sprManu_Ac_Ind_Sheet1.Cells[19, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc);

                // Closing stock components go to rows 21 to 23. The nested ClosingStock object is
                // read without its own null check, so it must be present whenever
                // ManufacturingAccountIndAS is.
                sprManu_Ac_Ind_Sheet1.Cells[21, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial);
                sprManu_Ac_Ind_Sheet1.Cells[22, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs);
                sprManu_Ac_Ind_Sheet1.Cells[23, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal);

                // Cost of goods produced closes the manufacturing block on row 24.
                sprManu_Ac_Ind_Sheet1.Cells[24, idx].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd);

            }

            // Like the manufacturing account, the trading account block runs only when the object
            // is present. Its revenue, tax, stock and expense rows all go on the trading sheet.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccountIndAS))
            {
                // Sales of goods and services sit on rows 2 and 3. Row 4 holds the other operating
                // revenue total, whose itemised lines are stored separately below.
                spr_Trading_Ind_Sheet1.Cells[2, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfGoods);
                spr_Trading_Ind_Sheet1.Cells[3, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfServices);

                // The other operating revenue list may be missing. When it is present, each entry
                // becomes a detail row rather than a grid cell.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls))
                {
                    foreach (var item in ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls)
                    {
                        // One new row per revenue item. Name and amount go into the generic Col1
                        // and Col2 columns that every detail table here shares.
                        DataRow drow = dtPLIAS_TR_OOR.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        // The description is the Tag of the trading sheet's row 4 label cell in
                        // column 3, the same row that holds the operating revenue total. This ties
                        // each detail row to its grid line.
                        drow["Description"] = spr_Trading_Ind_Sheet1.Cells[4, 3].Tag;
                        drow["Col1"] = item.OperatingRevenueName;
                        drow["Col2"] = item.OperatingRevenueAmt;
                        // Each detail row is marked with the literal return type "ITR-6" alongside
                        // the assessee and year keys.
                        drow["ITRType"] = "ITR-6";
                        dtPLIAS_TR_OOR.Rows.Add(drow);
                    }
                }
                // The totals are written from the JSON values as given. They are not recomputed
                // from the detail rows just added.
                spr_Trading_Ind_Sheet1.Cells[4, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OperatingRevenueTotal);
                spr_Trading_Ind_Sheet1.Cells[5, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal);
                spr_Trading_Ind_Sheet1.Cells[6, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossRcptFromProfession);

                // The excise, customs, VAT and GST components of revenue fill rows 8 to 15, with
                // their total on row 16. ExciseCustomsVAT is read without a null check.
                spr_Trading_Ind_Sheet1.Cells[8, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty);
                spr_Trading_Ind_Sheet1.Cells[9, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax);
                spr_Trading_Ind_Sheet1.Cells[10, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax);
                spr_Trading_Ind_Sheet1.Cells[11, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[12, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[13, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[14, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[15, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess);
                spr_Trading_Ind_Sheet1.Cells[16, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT);

                // Revenue from operations, closing stock of finished goods and the credit-side
                // total take rows 17 to 19.
                spr_Trading_Ind_Sheet1.Cells[17, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotRevenueFrmOperations);
                spr_Trading_Ind_Sheet1.Cells[18, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks);
                spr_Trading_Ind_Sheet1.Cells[19, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TardingAccTotCred);

                // The debit side starts with opening stock of finished goods and purchases on rows
                // 20 and 21.
                spr_Trading_Ind_Sheet1.Cells[20, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks);
                spr_Trading_Ind_Sheet1.Cells[21, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.Purchases);

                // DirectExpenses goes to row 26, while carriage and power fill rows 23 and 24. Row
                // 22 is not written by this method.
                spr_Trading_Ind_Sheet1.Cells[26, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DirectExpenses);
                spr_Trading_Ind_Sheet1.Cells[23, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.CarriageInward);
                spr_Trading_Ind_Sheet1.Cells[24, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.PowerAndFuel);

                // Row 25 holds the total of other direct expenses. The nature-and-amount breakdown
                // follows as detail rows keyed to that same row's label.
                spr_Trading_Ind_Sheet1.Cells[25, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotOthDirectExpenses);


                // The other direct expenses list is optional. Each entry yields one dtPLIAS_TR_ODE
                // row carrying NatureOfDirectExpense and Amount.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.TradingAccountIndAS.OtherDirectExpenses))
                {
                    foreach (var item in ITR6.TradingAccountIndAS.OtherDirectExpenses)
                    {
                        DataRow drow = dtPLIAS_TR_ODE.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        // The description comes from the Tag of row 25, column 3, matching the
                        // other-direct-expenses total written just above.
                        drow["Description"] = spr_Trading_Ind_Sheet1.Cells[25, 3].Tag;
                        drow["Col1"] = item.NatureOfDirectExpense;
                        drow["Col2"] = item.Amount;
                        drow["ITRType"] = "ITR-6";
                        dtPLIAS_TR_ODE.Rows.Add(drow);
                    }
                }


                // Duties and taxes paid are read through DutyTaxPay.ExciseCustomsVAT and fill rows
                // 28 to 38, with their total on row 39. DutyTaxPay must be present whenever the
                // trading account is.
                spr_Trading_Ind_Sheet1.Cells[28, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                spr_Trading_Ind_Sheet1.Cells[29, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                spr_Trading_Ind_Sheet1.Cells[30, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                spr_Trading_Ind_Sheet1.Cells[31, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                spr_Trading_Ind_Sheet1.Cells[32, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                spr_Trading_Ind_Sheet1.Cells[33, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                spr_Trading_Ind_Sheet1.Cells[34, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[35, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[36, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[37, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[38, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                spr_Trading_Ind_Sheet1.Cells[39, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);


                // Cost of goods produced, carried over from the manufacturing account, and gross
                // profit take rows 40 and 41.
                spr_Trading_Ind_Sheet1.Cells[40, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA);
                spr_Trading_Ind_Sheet1.Cells[41, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossProfitFrmBusProf);

                // Intraday trading turnover and income close the trading block on rows 42 and 43.
                spr_Trading_Ind_Sheet1.Cells[42, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingTurnOver);
                spr_Trading_Ind_Sheet1.Cells[43, idx].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingIncome);


            }
            // From here on, PARTA_PLIndAS, CreditsToPL and DebitsToPL are dereferenced with no
            // null check, so the import must always supply them. Gross profit carried from the
            // trading account opens the P&L sheet on row 0.
            sprIndPL_Sheet1.Cells[0, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);


            // Other Income - Start 
            sprIndPL_Sheet1.Cells[2, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc);
            // Other income components fill rows 2 to 11 of the P&L sheet, one cell per JSON field.
            sprIndPL_Sheet1.Cells[3, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions);
            sprIndPL_Sheet1.Cells[4, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends);
            sprIndPL_Sheet1.Cells[5, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc);
            sprIndPL_Sheet1.Cells[6, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
            sprIndPL_Sheet1.Cells[7, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
            sprIndPL_Sheet1.Cells[8, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv);
            sprIndPL_Sheet1.Cells[9, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct);
            sprIndPL_Sheet1.Cells[10, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
            sprIndPL_Sheet1.Cells[11, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome);

            // The itemised other income list is optional. Its entries go to dtPLIAS_AOI, while the
            // grid keeps only the miscellaneous total on row 12.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls))
            {
                foreach (var item in ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    DataRow drow = dtPLIAS_AOI.NewRow();
                    drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drow["AY"] = TPITRMod1.strAY;
                    // The P&L sheet stores its row labels in column 2, so the Tag read here
                    // belongs to row 12, the miscellaneous other income line.
                    drow["Description"] = sprIndPL_Sheet1.Cells[12, 2].Tag;
                    drow["Col1"] = item.OthersDesc;
                    drow["Col2"] = item.OthersAmount;
                    drow["ITRType"] = "ITR-6";
                    dtPLIAS_AOI.Rows.Add(drow);
                }
            }

            // Row 12 receives MiscOthIncome and row 13 the total other income. Both are taken from
            // the JSON, not summed from the detail rows.
            sprIndPL_Sheet1.Cells[12, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome);
            sprIndPL_Sheet1.Cells[13, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome);
            // Other Income - End

            sprIndPL_Sheet1.Cells[14, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL);

            // Debits to P&L begin on row 15. Freight, stores consumption, power, rent and repairs
            // fill rows 15 to 20.
            sprIndPL_Sheet1.Cells[15, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight);
            sprIndPL_Sheet1.Cells[16, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores);
            sprIndPL_Sheet1.Cells[17, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel);
            sprIndPL_Sheet1.Cells[18, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr);
            sprIndPL_Sheet1.Cells[19, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg);
            sprIndPL_Sheet1.Cells[20, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach);


            // EmployeeComp
            sprIndPL_Sheet1.Cells[22, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages);
            // Employee compensation items fill rows 22 to 31, and their total goes on row 32.
            sprIndPL_Sheet1.Cells[23, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus);
            sprIndPL_Sheet1.Cells[24, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb);
            sprIndPL_Sheet1.Cells[25, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash);
            sprIndPL_Sheet1.Cells[26, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft);
            sprIndPL_Sheet1.Cells[27, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund);
            sprIndPL_Sheet1.Cells[28, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF);
            sprIndPL_Sheet1.Cells[29, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund);
            sprIndPL_Sheet1.Cells[30, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund);
            sprIndPL_Sheet1.Cells[31, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr);
            sprIndPL_Sheet1.Cells[32, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp);

            // The non-resident compensation flag is imported only when the form's cboIAS combo
            // reads exactly "Yes". Otherwise row 33 is left untouched.
            if (cboIAS.Text == "Yes")
            {
                // Only the codes "Y" and "N" are translated, into "Yes" and "No". Any other value,
                // including a missing one, leaves row 33 with its previous text.
                if (ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "Y")
                    sprIndPL_Sheet1.Cells[33, idx].Text = "Yes";
                else if (ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "N")
                    sprIndPL_Sheet1.Cells[33, idx].Text = "No";
            }

            // The amount paid to non-residents on row 34 is written whatever cboIAS shows, unlike
            // the flag above it.
            sprIndPL_Sheet1.Cells[34, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes);


            // Insurances
            sprIndPL_Sheet1.Cells[36, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur);
            // Insurance premiums fill rows 36 to 39, and their total goes on row 40.
            sprIndPL_Sheet1.Cells[37, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur);
            sprIndPL_Sheet1.Cells[38, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur);
            sprIndPL_Sheet1.Cells[39, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur);
            sprIndPL_Sheet1.Cells[40, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances);

            // Staff welfare, entertainment, hospitality, conference, sales promotion and
            // advertisement expenses take rows 41 to 46, in that order.
            sprIndPL_Sheet1.Cells[41, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp);
            sprIndPL_Sheet1.Cells[42, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment);
            sprIndPL_Sheet1.Cells[43, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality);
            sprIndPL_Sheet1.Cells[44, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference);
            sprIndPL_Sheet1.Cells[45, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp);
            sprIndPL_Sheet1.Cells[46, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement);


            // CommissionExpdrDtls
            sprIndPL_Sheet1.Cells[48, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany);
            // Each of the commission, royalty and professional-fee groups uses three consecutive
            // rows: non-resident other company, others, then total. Commission takes rows 48 to
            // 50.
            sprIndPL_Sheet1.Cells[49, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others);
            sprIndPL_Sheet1.Cells[50, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total);

            // RoyalityDtls
            sprIndPL_Sheet1.Cells[52, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany);
            // Royalty occupies rows 52 to 54, following the same three-row layout as commission.
            sprIndPL_Sheet1.Cells[53, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others);
            sprIndPL_Sheet1.Cells[54, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total);

            // ProfessionalConstDtls
            sprIndPL_Sheet1.Cells[56, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany);
            // Professional and consultancy fees occupy rows 56 to 58.
            sprIndPL_Sheet1.Cells[57, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others);
            sprIndPL_Sheet1.Cells[58, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total);


            // debits Starts////////// 

            sprIndPL_Sheet1.Cells[59, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge);
            // Hotel, travel, conveyance, telephone, guest house, club, festival, scholarship and
            // gift expenses run on consecutive rows from 59 to 68.
            sprIndPL_Sheet1.Cells[60, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp);
            sprIndPL_Sheet1.Cells[61, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp);
            sprIndPL_Sheet1.Cells[62, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp);
            sprIndPL_Sheet1.Cells[63, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp);
            sprIndPL_Sheet1.Cells[64, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp);
            sprIndPL_Sheet1.Cells[65, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp);
            sprIndPL_Sheet1.Cells[66, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp);
            sprIndPL_Sheet1.Cells[67, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship);
            sprIndPL_Sheet1.Cells[68, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift);

            // Donation is on row 69. Row 70 is not written, and the rates-and-taxes breakdown
            // starts on row 71.
            sprIndPL_Sheet1.Cells[69, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation);

            // Rates and taxes are read through RatesTaxesPays.ExciseCustomsVAT. Unlike the
            // trading-account breakdown, this one includes a Cess field, which lands on row 74;
            // the total goes on row 80.
            sprIndPL_Sheet1.Cells[71, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
            sprIndPL_Sheet1.Cells[72, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
            sprIndPL_Sheet1.Cells[73, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
            sprIndPL_Sheet1.Cells[74, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess);
            sprIndPL_Sheet1.Cells[75, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
            sprIndPL_Sheet1.Cells[76, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
            sprIndPL_Sheet1.Cells[77, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
            sprIndPL_Sheet1.Cells[78, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            sprIndPL_Sheet1.Cells[79, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
            sprIndPL_Sheet1.Cells[80, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);

            // The audit fee is written to row 81, just before the other expenses line.
            sprIndPL_Sheet1.Cells[81, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee);



            //OtherExpensesDtls
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
            {
                // Each other-expense entry becomes a dtPLIAS_OthEx row with its nature in Col1 and
                // its amount in Col2.
                foreach (var item in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    DataRow drow = dtPLIAS_OthEx.NewRow();
                    drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drow["AY"] = TPITRMod1.strAY;
                    // This description Tag is read from column 1 of row 82, not column 2 as for
                    // the other P&L detail lists.
                    drow["Description"] = sprIndPL_Sheet1.Cells[82, 1].Tag;
                    drow["Col1"] = item.ExpenseNature;
                    drow["Col2"] = item.Amount;
                    drow["ITRType"] = "ITR-6";
                    dtPLIAS_OthEx.Rows.Add(drow);
                }
            }

            // Row 82 takes the OtherExpenses total from the JSON, independent of the detail rows
            // added above.
            sprIndPL_Sheet1.Cells[82, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses);

            // BadDebtDtls
            sprIndPL_Sheet1.Cells[83, idx].Value = 0;

            // BadDebtAmtDtls
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls))
            {

                // The PAN-wise bad debt list is optional. Each entry both adds a detail row and
                // adds its amount to the running total in row 83.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
                {
                    // The running total relies on row 83 having been set to 0 just before this
                    // block. Without that reset, a second import would add onto the previous sum.
                    foreach (var item in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        DataRow drow = dtPLIAS_BadD.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        // The PAN list uses row 83's column 2 label Tag. The no-PAN list below
                        // uses row 84's.
                        drow["Description"] = sprIndPL_Sheet1.Cells[83, 2].Tag;
                        drow["Col1"] = item.PAN;
                        drow["Col2"] = item.Amount;
                        // Conversion.Val parses both the cell and the amount as doubles, and the
                        // result goes back into Value. For amounts "1000" and "2500", row 83 goes
                        // from 0 to 1000 to 3500.
                        sprIndPL_Sheet1.Cells[83, idx].Value = Conversion.Val(sprIndPL_Sheet1.Cells[83, idx].Value) + Conversion.Val(item.Amount);
                        drow["ITRType"] = "ITR-6";
                        dtPLIAS_BadD.Rows.Add(drow);
                    }
                }

                // Bad debts for parties without a PAN carry a name and postal address. They go to
                // dtPLIAS_OthBadD, whose detail rows use columns Col1 to Col10.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
                {
                    foreach (var item in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        DataRow drow = dtPLIAS_OthBadD.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        // Col2 to Col6 hold the address lines, flat or door number through town or
                        // district, in that order.
                        drow["Description"] = sprIndPL_Sheet1.Cells[84, 2].Tag;
                        drow["Col1"] = item.Name;
                        drow["Col2"] = item.FlatDoorBlockNumber;
                        drow["Col3"] = item.PremisesBuildingName;
                        drow["Col4"] = item.RoadStreetPostOffice;
                        drow["Col5"] = item.AreaLocality;
                        drow["Col6"] = item.TownCityDistrict;
                        // The state and country codes pass through TPITRMod1.DecodeState and
                        // GetCountryName before storage, so Col7 and Col8 hold whatever those
                        // helpers return for the codes.
                        drow["Col7"] = TPITRMod1.DecodeState(item.StateCode);
                        drow["Col8"] = TPITRMod1.GetCountryName(item.CountryCode);
                        drow["Col9"] = item.PinCode;
                        // A PIN code that Val reads as zero, such as 0 or text with no leading
                        // digits, is replaced in Col9 by ZipCode. A non-zero PIN is kept.
                        if (Conversion.Val(item.PinCode) == 0)
                        {
                            drow["Col9"] = item.ZipCode;
                        }
                        drow["Col10"] = item.Amount;
                        // Row 84 sums like row 83 but is never zeroed here, so it adds onto
                        // whatever the cell held before. Starting from 0, amounts "400" and "600"
                        // give 400 and then 1000. The result is written as Text, not Value.
                        sprIndPL_Sheet1.Cells[84, idx].Text = Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[84, idx].Value) + Conversion.Val(item.Amount));
                        drow["ITRType"] = "ITR-6";
                        dtPLIAS_OthBadD.Rows.Add(drow);
                    }
                }

                // Bad debts under one lakh and the overall bad debt figure, on rows 85 and 86, are
                // written only when BadDebtDtls exists.
                sprIndPL_Sheet1.Cells[85, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprIndPL_Sheet1.Cells[86, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);

            }


            // Provisions for bad and doubtful debts, other provisions, and profit before interest,
            // depreciation, tax and amortisation take rows 87 to 89.
            sprIndPL_Sheet1.Cells[87, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprIndPL_Sheet1.Cells[88, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprIndPL_Sheet1.Cells[89, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA);

            // InterestExpdrtDtls
            sprIndPL_Sheet1.Cells[91, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[92, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
            // Row 93 holds the interest expenditure total, after the non-resident and other
            // interest lines on rows 91 and 92.
            sprIndPL_Sheet1.Cells[93, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);

            sprIndPL_Sheet1.Cells[94, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort);

            // Profit before tax goes on row 95, after depreciation and amortisation on row 94.
            sprIndPL_Sheet1.Cells[95, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT);

            // Tax provision Start
            sprIndPL_Sheet1.Cells[96, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            // Deferred tax provision on row 97 follows current tax on row 96. Profit after tax,
            // the brought-forward balance and the amount available for appropriation follow on
            // rows 98 to 100.
            sprIndPL_Sheet1.Cells[97, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax);

            sprIndPL_Sheet1.Cells[98, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprIndPL_Sheet1.Cells[99, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprIndPL_Sheet1.Cells[100, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr);
            // The appropriations on rows 102 to 107 are stored through Value as doubles from
            // Conversion.Val, rather than as text like most cells on this sheet.
            sprIndPL_Sheet1.Cells[102, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprIndPL_Sheet1.Cells[103, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprIndPL_Sheet1.Cells[104, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprIndPL_Sheet1.Cells[105, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprIndPL_Sheet1.Cells[106, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprIndPL_Sheet1.Cells[107, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            // The partner account balance transfer goes on row 108 as text, closing the tax and
            // appropriation block.
            sprIndPL_Sheet1.Cells[108, idx].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf);
            // Tax provision End


            // OtherComprnsvInc - Start
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc))
            {
                // ItemsNotReclsfdPnL - Start
                sprIndPL_Sheet1.Cells[110, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus;
                // Inside the other comprehensive income block, the not-reclassified items are
                // assigned to Value exactly as the JSON object holds them, with no Val conversion.
                // ItemsNotReclsfdPnL itself is not null-checked.
                sprIndPL_Sheet1.Cells[111, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans;
                sprIndPL_Sheet1.Cells[112, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI;
                sprIndPL_Sheet1.Cells[113, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl;
                sprIndPL_Sheet1.Cells[114, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc;


                // Each entry in the optional other-items list becomes a dtPLIAS_ItemsNotRecls row
                // with its description and amount.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls))
                {
                    foreach (var item in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls)
                    {
                        DataRow drow = dtPLIAS_ItemsNotRecls.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        drow["Description"] = sprIndPL_Sheet1.Cells[115, 2].Tag;
                        drow["Col1"] = item.OthersDesc;
                        drow["Col2"] = item.OthersAmount;
                        drow["ITRType"] = "ITR-6";
                        dtPLIAS_ItemsNotRecls.Rows.Add(drow);
                    }
                }

                // Rows 115 to 117 take the others total, the related income tax and the overall
                // not-reclassified total, again as raw values.
                sprIndPL_Sheet1.Cells[115, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal;
                sprIndPL_Sheet1.Cells[116, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL;
                sprIndPL_Sheet1.Cells[117, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL;
                // ItemsNotReclsfdPnL - End


                // ItemsReclsfdPnL - Start
                sprIndPL_Sheet1.Cells[119, idx].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff;
                // For reclassified items, ExchangeDiff on row 119 is stored raw, while rows 120 to
                // 122 pass through Conversion.Val and hold doubles.
                sprIndPL_Sheet1.Cells[120, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI);
                sprIndPL_Sheet1.Cells[121, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss);
                sprIndPL_Sheet1.Cells[122, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI);

                // The reclassified-items detail list is optional. It is keyed to row 123's column
                // 2 label Tag.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls))
                {
                    // This loop types its variable explicitly as OtherIncDtlsJson. Its fields
                    // NatureOfIncome and Amount differ from the OthersDesc and OthersAmount used
                    // by the not-reclassified list.
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ItemsReclsfdPnLJSon.OtherIncDtlsJson item in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls)
                    {
                        DataRow drow = dtPLIAS_ItemsRecls.NewRow();
                        drow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        drow["AY"] = TPITRMod1.strAY;
                        drow["Description"] = sprIndPL_Sheet1.Cells[123, 2].Tag;
                        drow["Col1"] = item.NatureOfIncome;
                        drow["Col2"] = item.Amount;
                        drow["ITRType"] = "ITR-6";
                        dtPLIAS_ItemsRecls.Rows.Add(drow);
                    }
                }

                // The reclassified others total, the related income tax and the reclassified total
                // take rows 123 to 125 as doubles. Total comprehensive income on row 126 finishes
                // the import.
                sprIndPL_Sheet1.Cells[123, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal);
                sprIndPL_Sheet1.Cells[124, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL);
                sprIndPL_Sheet1.Cells[125, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL);
                // ItemsReclsfdPnL - End

                sprIndPL_Sheet1.Cells[126, idx].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome);
            }
            // OtherComprnsvInc - End
        }
    }
}
