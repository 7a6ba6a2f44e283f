/*
 * Copies the profit-and-loss part of an imported ITR-3 JSON object into the form's grids and
 * detail tables. Fixed figures go into column 6 of three grids: manufacturing account, trading
 * account and P/L account. Repeating sub-lists become rows in seven form-level DataTables instead,
 * each row tagged with the assessee number and AY held in TPITRMod1 and with the Tag text of the
 * grid line it belongs to. Business-activity codes for 44AD, 44ADA and 44AE go into a fourth grid,
 * starting at that grid's NonEmptyRowCount.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_24
    {
        /// <summary>
        /// Only reads from ITR3; the object is never replaced, so passing it by ref has no effect
        /// on the caller. The work runs top to bottom in four stages: manufacturing account,
        /// trading account, P/L account, then the presumptive-income and no-books sections.
        /// Manufacturing, trading and several later sections are skipped when their JSON object is
        /// null.
        /// </summary>
        private void ImportPartA_PL(ref ITR3JSon ITR3)
        {
            // One DataRow variable is reused by every detail loop below; each iteration gets a
            // fresh row from NewRow, so no values carry over between rows or between tables.
            var DR = default(DataRow);
            // Column 6 is the value column in every grid filled here, while column 5 of the same
            // row carries a Tag that the detail loops copy into their Description field.
            int cllno = 6;
            // The manufacturing account is optional in the JSON; when it is null the manufacturing
            // grid keeps whatever it held before. Inside the block, OpeningInventory and
            // ClosingStock are read without a null check, so they must be present whenever
            // ManufacturingAccount is.
            if ((ITR3.ManufacturingAccount is not null))
            {
                // Every amount is written as the text from ToString, so the grid receives the JSON
                // value as it is, with no rounding or formatting applied here.
                sprManuAc.Sheets[0].Cells[1, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.OpngStckRawMat.ToString();
                sprManuAc.Sheets[0].Cells[2, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs.ToString();
                sprManuAc.Sheets[0].Cells[3, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.OpngInvntryTotal.ToString();
                sprManuAc.Sheets[0].Cells[4, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.Purchases.ToString();
                sprManuAc.Sheets[0].Cells[5, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.DirectWages.ToString();
                // Target rows are fixed per field and do not follow the order of the fields; a
                // change to the grid's row layout has to be matched by changing these row indices.
                sprManuAc.Sheets[0].Cells[10, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.DirectExpenses.ToString();
                sprManuAc.Sheets[0].Cells[7, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.CarriageInward.ToString();
                sprManuAc.Sheets[0].Cells[8, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.PowerAndFuel.ToString();
                sprManuAc.Sheets[0].Cells[9, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.OthDirectExpenses.ToString();
                sprManuAc.Sheets[0].Cells[12, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.IndirectWages.ToString();
                sprManuAc.Sheets[0].Cells[13, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.FactoryRentAndRates.ToString();
                sprManuAc.Sheets[0].Cells[14, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.FactoryInsurance.ToString();
                sprManuAc.Sheets[0].Cells[15, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower.ToString();
                sprManuAc.Sheets[0].Cells[16, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses.ToString();
                sprManuAc.Sheets[0].Cells[17, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery.ToString();
                sprManuAc.Sheets[0].Cells[18, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads.ToString();
                sprManuAc.Sheets[0].Cells[19, cllno].Text = ITR3.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc.ToString();
                // Closing stock fills rows 21 to 23 and the cost of goods produced goes to row 24;
                // row 20 is not written by this method.
                sprManuAc.Sheets[0].Cells[21, cllno].Text = ITR3.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial.ToString();
                sprManuAc.Sheets[0].Cells[22, cllno].Text = ITR3.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs.ToString();
                sprManuAc.Sheets[0].Cells[23, cllno].Text = ITR3.ManufacturingAccount.ClosingStock.ClsngStckTotal.ToString();
                sprManuAc.Sheets[0].Cells[24, cllno].Text = ITR3.ManufacturingAccount.CostOfGoodsPrdcd.ToString();
            }

            // =============Trading A/C==============
            cllno = 6;
            // The trading account is optional as a whole; when it is null the trading grid and
            // both trading detail tables are left unchanged.
            if ((ITR3.TradingAccount is not null))
            {
                // Sales of goods and services fill rows 2 and 3; row 1 of this grid is not written
                // here.
                sprTrading.Sheets[0].Cells[2, cllno].Text = ITR3.TradingAccount.SaleOfGoods.ToString();
                sprTrading.Sheets[0].Cells[3, cllno].Text = ITR3.TradingAccount.SaleOfServices.ToString();
                {
                    // Local alias for the trading account, so the remaining lookups in this block
                    // read from one reference.
                    var withBlock = ITR3.TradingAccount;
                    // Other operating revenue is a variable-length list, so it is stored as rows
                    // in dtPL_TR_OOR instead of grid cells; when the list is null no rows are
                    // added.
                    if ((withBlock.OtherOperatingRevenueDtls is not null))
                    {
                        foreach (OtheroperatingrevenuedtlJSon item in withBlock.OtherOperatingRevenueDtls)
                        {
                            // Other Operating Revenue
                            DR = dtPL_TR_OOR.NewRow();
                            // The assessee number and AY come from shared state in TPITRMod1, so
                            // these must be set before the import runs or the rows are written
                            // with whatever values it holds.
                            DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DR["AY"] = TPITRMod1.strAY;
                            // The Description copies the Tag of column 5 on row 4, the same row
                            // that receives OperatingRevenueTotal below. This links the detail
                            // rows to their summary line.
                            DR["Description"] = sprTrading.Sheets[0].Cells[4, 5].Tag;
                            DR["Col1"] = item.OperatingRevenueName;
                            DR["Col2"] = item.OperatingRevenueAmt;
                            // The literal ITR-3 marks the row's return type, so these tables can
                            // hold rows for more than one form type.
                            DR["ITRType"] = "ITR-3";
                            // Rows are only appended; nothing in this method clears the table
                            // first. Running the import twice on the same form therefore adds
                            // every detail row twice.
                            dtPL_TR_OOR.Rows.Add(DR);
                        }
                    }

                    // The total is taken from the JSON's own figure and is not recomputed from the
                    // rows just added. Example: items of 100 and 50 with a JSON total of 140 show
                    // 140 here.
                    sprTrading.Sheets[0].Cells[4, cllno].Text = withBlock.OperatingRevenueTotal.ToString();
                    sprTrading.Sheets[0].Cells[5, cllno].Text = withBlock.SalesGrossReceiptsTotal.ToString();
                    sprTrading.Sheets[0].Cells[6, cllno].Text = withBlock.GrossRcptFromProfession.ToString();

                    // The excise, customs and GST breakdown is optional. When present it fills
                    // rows 8 to 16, ending with its own total in row 16.
                    if ((withBlock.ExciseCustomsVAT is not null))
                    {
                        sprTrading.Sheets[0].Cells[8, cllno].Text = withBlock.ExciseCustomsVAT.UnionExciseDuty.ToString();
                        sprTrading.Sheets[0].Cells[9, cllno].Text = withBlock.ExciseCustomsVAT.ServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[10, cllno].Text = withBlock.ExciseCustomsVAT.VATorSaleTax.ToString();
                        sprTrading.Sheets[0].Cells[11, cllno].Text = withBlock.ExciseCustomsVAT.CentralGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[12, cllno].Text = withBlock.ExciseCustomsVAT.StateGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[13, cllno].Text = withBlock.ExciseCustomsVAT.IntegratedGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[14, cllno].Text = withBlock.ExciseCustomsVAT.UnionTerrGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[15, cllno].Text = withBlock.ExciseCustomsVAT.OthDutyTaxCess.ToString();
                        sprTrading.Sheets[0].Cells[16, cllno].Text = withBlock.ExciseCustomsVAT.TotExciseCustomsVAT.ToString();
                    }

                    // Revenue from operations, closing and opening stock of finished goods, the
                    // credit total and purchases fill rows 17 to 21.
                    sprTrading.Sheets[0].Cells[17, cllno].Text = withBlock.TotRevenueFrmOperations.ToString();
                    sprTrading.Sheets[0].Cells[18, cllno].Text = withBlock.ClsngStckOfFinishedStcks.ToString();
                    sprTrading.Sheets[0].Cells[19, cllno].Text = withBlock.TardingAccTotCred.ToString();
                    sprTrading.Sheets[0].Cells[20, cllno].Text = withBlock.OpngStckOfFinishedStcks.ToString();
                    sprTrading.Sheets[0].Cells[21, cllno].Text = withBlock.Purchases.ToString();
                    // Direct expenses land on row 26, below the direct-expense total on row 25,
                    // while carriage inward and power and fuel use rows 23 and 24.
                    sprTrading.Sheets[0].Cells[26, cllno].Text = withBlock.DirectExpenses.ToString();
                    sprTrading.Sheets[0].Cells[23, cllno].Text = withBlock.CarriageInward.ToString();
                    sprTrading.Sheets[0].Cells[24, cllno].Text = withBlock.PowerAndFuel.ToString();
                    // Other direct-expense items go to dtPL_TR_ODE with the Tag of row 25, the row
                    // that receives DirectExpensesTotal just after the loop.
                    if ((withBlock.OtherIncDtls is not null))
                    {
                        foreach (OtherincdtlJSon item in withBlock.OtherIncDtls)
                        {
                            // Other income items
                            DR = dtPL_TR_ODE.NewRow();
                            DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DR["AY"] = TPITRMod1.strAY;
                            DR["Description"] = sprTrading.Sheets[0].Cells[25, 5].Tag;
                            DR["Col1"] = item.NatureOfIncome;
                            DR["Col2"] = item.Amount;
                            DR["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(DR);
                        }
                    }

                    // The direct-expense total is written after its detail rows and, like the
                    // other totals, is copied from the JSON.
                    sprTrading.Sheets[0].Cells[25, cllno].Text = withBlock.DirectExpensesTotal.ToString();

                    // Duties and taxes paid fill rows 28 to 39. Only DutyTaxPay is checked for
                    // null; its inner ExciseCustomsVAT object is read directly, so it must be
                    // present whenever DutyTaxPay is.
                    if ((withBlock.DutyTaxPay is not null))
                    {
                        sprTrading.Sheets[0].Cells[28, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.CustomDuty.ToString();
                        sprTrading.Sheets[0].Cells[29, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty.ToString();
                        sprTrading.Sheets[0].Cells[30, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.SplAddDuty.ToString();
                        sprTrading.Sheets[0].Cells[31, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty.ToString();
                        sprTrading.Sheets[0].Cells[32, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.ServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[33, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax.ToString();
                        sprTrading.Sheets[0].Cells[34, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[35, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[36, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[37, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax.ToString();
                        sprTrading.Sheets[0].Cells[38, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess.ToString();
                        sprTrading.Sheets[0].Cells[39, cllno].Text = withBlock.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT.ToString();
                    }

                    // The trading block ends with the cost of goods produced, gross profit and the
                    // intraday turnover and income, in rows 40 to 43.
                    sprTrading.Sheets[0].Cells[40, cllno].Text = withBlock.GoodsCostPrdcdFrmMA.ToString();
                    sprTrading.Sheets[0].Cells[41, cllno].Text = withBlock.GrossProfitFrmBusProf.ToString();
                    sprTrading.Sheets[0].Cells[42, cllno].Text = withBlock.TurnoverIntradayTrd.ToString();
                    sprTrading.Sheets[0].Cells[43, cllno].Text = withBlock.IncomeIntradayTrd.ToString();
                }
            }

            // ================P/l A/c start================
            sprPLAccount.Sheets[0].Cells[0, cllno].Text = ITR3.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc.ToString();
            // From here on, PARTA_PL and its CreditsToPL, OthIncome, DebitsToPL and TaxProvAppr
            // objects are read without null checks, so the JSON must contain them. cllno is still
            // 6, and the gross profit transferred from trading has already gone to row 0. Other
            // income fills rows 2 to 11.
            sprPLAccount.Sheets[0].Cells[2, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.RentInc.ToString();
            sprPLAccount.Sheets[0].Cells[3, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.Comissions.ToString();
            sprPLAccount.Sheets[0].Cells[4, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.Dividends.ToString();
            sprPLAccount.Sheets[0].Cells[5, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.InterestInc.ToString();
            sprPLAccount.Sheets[0].Cells[6, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset.ToString();
            sprPLAccount.Sheets[0].Cells[7, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT.ToString();
            sprPLAccount.Sheets[0].Cells[8, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv.ToString();
            sprPLAccount.Sheets[0].Cells[9, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct.ToString();
            sprPLAccount.Sheets[0].Cells[10, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst.ToString();
            sprPLAccount.Sheets[0].Cells[11, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome.ToString();
            // Itemised other income becomes rows in dtPL_AOI; a null list adds nothing.
            if ((ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls is not null))
            {
                foreach (OtherIncDtlsJSon item in ITR3.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    // Other Incomes
                    DR = dtPL_AOI.NewRow();
                    DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    DR["AY"] = TPITRMod1.strAY;
                    // The Tag of row 12 labels these rows, and row 12 receives the miscellaneous
                    // other-income figure right after the loop.
                    DR["Description"] = sprPLAccount.Sheets[0].Cells[12, 5].Tag;
                    DR["Col1"] = item.NatureOfIncome;
                    DR["Col2"] = item.Amount;
                    DR["ITRType"] = "ITR-3";
                    dtPL_AOI.Rows.Add(DR);
                }
            }

            // Miscellaneous income, total other income and total credits fill rows 12 to 14.
            sprPLAccount.Sheets[0].Cells[12, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome.ToString();
            sprPLAccount.Sheets[0].Cells[13, cllno].Text = ITR3.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome.ToString();
            sprPLAccount.Sheets[0].Cells[14, cllno].Text = ITR3.PARTA_PL.CreditsToPL.TotCreditsToPL.ToString();
            // Debits start at row 15 with freight, stores, power, rent and repairs through row 20.
            sprPLAccount.Sheets[0].Cells[15, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Freight.ToString();
            sprPLAccount.Sheets[0].Cells[16, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ConsumptionOfStores.ToString();
            sprPLAccount.Sheets[0].Cells[17, cllno].Text = ITR3.PARTA_PL.DebitsToPL.PowerFuel.ToString();
            sprPLAccount.Sheets[0].Cells[18, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RentExpdr.ToString();
            sprPLAccount.Sheets[0].Cells[19, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RepairsBldg.ToString();
            sprPLAccount.Sheets[0].Cells[20, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RepairMach.ToString();
            // Employee compensation fills rows 22 to 32, with its total in row 32; row 21 is not
            // written here.
            sprPLAccount.Sheets[0].Cells[22, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.SalsWages.ToString();
            sprPLAccount.Sheets[0].Cells[23, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.Bonus.ToString();
            sprPLAccount.Sheets[0].Cells[24, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.MedExpReimb.ToString();
            sprPLAccount.Sheets[0].Cells[25, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveEncash.ToString();
            sprPLAccount.Sheets[0].Cells[26, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.LeaveTravelBenft.ToString();
            sprPLAccount.Sheets[0].Cells[27, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToSuperAnnFund.ToString();
            sprPLAccount.Sheets[0].Cells[28, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToPF.ToString();
            sprPLAccount.Sheets[0].Cells[29, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToGratFund.ToString();
            sprPLAccount.Sheets[0].Cells[30, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.ContToOthFund.ToString();
            sprPLAccount.Sheets[0].Cells[31, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.OthEmpBenftExpdr.ToString();
            sprPLAccount.Sheets[0].Cells[32, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.TotEmployeeComp.ToString();
            // A null flag is turned into an empty string by ??, so only the exact value Y shows
            // Yes. Null, an empty string, N or a lowercase y all show No.
            if ((ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AnyCompPaidToNonRes ?? "") == "Y")
            {
                sprPLAccount.Sheets[0].Cells[33, cllno].Text = "Yes";
            }
            else
            {
                sprPLAccount.Sheets[0].Cells[33, cllno].Text = "No";
            }

            // The amount paid to non-residents is written in every case, whatever the flag above
            // says.
            sprPLAccount.Sheets[0].Cells[34, cllno].Text = ITR3.PARTA_PL.DebitsToPL.EmployeeComp.AmtPaidToNonRes.ToString();
            // The insurance breakdown and its total fill rows 36 to 40, then staff welfare through
            // advertisement fill rows 41 to 46.
            sprPLAccount.Sheets[0].Cells[36, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Insurances.MedInsur.ToString();
            sprPLAccount.Sheets[0].Cells[37, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Insurances.LifeInsur.ToString();
            sprPLAccount.Sheets[0].Cells[38, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Insurances.KeyManInsur.ToString();
            sprPLAccount.Sheets[0].Cells[39, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Insurances.OthInsur.ToString();
            sprPLAccount.Sheets[0].Cells[40, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Insurances.TotInsurances.ToString();
            sprPLAccount.Sheets[0].Cells[41, cllno].Text = ITR3.PARTA_PL.DebitsToPL.StaffWelfareExp.ToString();
            sprPLAccount.Sheets[0].Cells[42, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Entertainment.ToString();
            sprPLAccount.Sheets[0].Cells[43, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Hospitality.ToString();
            sprPLAccount.Sheets[0].Cells[44, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Conference.ToString();
            sprPLAccount.Sheets[0].Cells[45, cllno].Text = ITR3.PARTA_PL.DebitsToPL.SalePromoExp.ToString();
            sprPLAccount.Sheets[0].Cells[46, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Advertisement.ToString();
            // Commission, royalty and professional fees each write a non-resident figure, an
            // others figure and a total on three rows. Rows 47, 51 and 55 between these groups are
            // not written.
            sprPLAccount.Sheets[0].Cells[48, cllno].Text = ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.NonResOtherCompany.ToString();
            sprPLAccount.Sheets[0].Cells[49, cllno].Text = ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Others.ToString();
            sprPLAccount.Sheets[0].Cells[50, cllno].Text = ITR3.PARTA_PL.DebitsToPL.CommissionExpdrDtls.Total.ToString();
            sprPLAccount.Sheets[0].Cells[52, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.NonResOtherCompany.ToString();
            sprPLAccount.Sheets[0].Cells[53, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Others.ToString();
            sprPLAccount.Sheets[0].Cells[54, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RoyalityDtls.Total.ToString();
            sprPLAccount.Sheets[0].Cells[56, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.NonResOtherCompany.ToString();
            sprPLAccount.Sheets[0].Cells[57, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Others.ToString();
            sprPLAccount.Sheets[0].Cells[58, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ProfessionalConstDtls.Total.ToString();
            // Hotel, travel, conveyance, telephone, guest house, club, festival, scholarship, gift
            // and donation expenses fill rows 59 to 69.
            sprPLAccount.Sheets[0].Cells[59, cllno].Text = ITR3.PARTA_PL.DebitsToPL.HotelBoardLodge.ToString();
            sprPLAccount.Sheets[0].Cells[60, cllno].Text = ITR3.PARTA_PL.DebitsToPL.TravelExp.ToString();
            sprPLAccount.Sheets[0].Cells[61, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ForeignTravelExp.ToString();
            sprPLAccount.Sheets[0].Cells[62, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ConveyanceExp.ToString();
            sprPLAccount.Sheets[0].Cells[63, cllno].Text = ITR3.PARTA_PL.DebitsToPL.TelephoneExp.ToString();
            sprPLAccount.Sheets[0].Cells[64, cllno].Text = ITR3.PARTA_PL.DebitsToPL.GuestHouseExp.ToString();
            sprPLAccount.Sheets[0].Cells[65, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ClubExp.ToString();
            sprPLAccount.Sheets[0].Cells[66, cllno].Text = ITR3.PARTA_PL.DebitsToPL.FestivalCelebExp.ToString();
            sprPLAccount.Sheets[0].Cells[67, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Scholarship.ToString();
            sprPLAccount.Sheets[0].Cells[68, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Gift.ToString();
            sprPLAccount.Sheets[0].Cells[69, cllno].Text = ITR3.PARTA_PL.DebitsToPL.Donation.ToString();
            // Rates and taxes paid fill rows 71 to 80, ending with their own total. This breakdown
            // includes a separate Cess field in row 74.
            sprPLAccount.Sheets[0].Cells[71, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty.ToString();
            // ED,ST,VAT,CESS
            sprPLAccount.Sheets[0].Cells[72, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.ServiceTax.ToString();
            sprPLAccount.Sheets[0].Cells[73, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax.ToString();
            sprPLAccount.Sheets[0].Cells[74, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.Cess.ToString();
            sprPLAccount.Sheets[0].Cells[75, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax.ToString();
            sprPLAccount.Sheets[0].Cells[76, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax.ToString();
            sprPLAccount.Sheets[0].Cells[77, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax.ToString();
            sprPLAccount.Sheets[0].Cells[78, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax.ToString();
            sprPLAccount.Sheets[0].Cells[79, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess.ToString();
            sprPLAccount.Sheets[0].Cells[80, cllno].Text = ITR3.PARTA_PL.DebitsToPL.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT.ToString();
            // Audit fee goes to row 81, just before the other-expenses line.
            sprPLAccount.Sheets[0].Cells[81, cllno].Text = ITR3.PARTA_PL.DebitsToPL.AuditFee.ToString();
            // Other Expenditure sub-list
            if ((ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls is not null))
            {
                // Itemised other expenses go to dtPL_OthEx with their nature and amount.
                foreach (var item in ITR3.PARTA_PL.DebitsToPL.OtherExpensesDtls)
                {
                    DR = dtPL_OthEx.NewRow();
                    DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    DR["AY"] = TPITRMod1.strAY;
                    // These rows take the Tag of row 82, the row that receives the OtherExpenses
                    // figure after the loop.
                    DR["Description"] = sprPLAccount.Sheets[0].Cells[82, 5].Tag;
                    DR["Col1"] = item.ExpenseNature;
                    DR["Col2"] = item.Amount;
                    DR["ITRType"] = "ITR-3";
                    dtPL_OthEx.Rows.Add(DR);
                }
            }

            // The other-expenses figure comes from the JSON and is not the sum of the rows just
            // added.
            sprPLAccount.Sheets[0].Cells[82, cllno].Text = ITR3.PARTA_PL.DebitsToPL.OtherExpenses.ToString();
            // Bad-debt details are optional. When present, the amounts listed by PAN become rows
            // and their total is written to row 83.
            if (!(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls is null))
            {
                if (!(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls is null))
                {
                    // Each bad-debt row stores three values: the PAN in Col1, the amount in Col2
                    // and the Aadhaar number in Col3.
                    foreach (var item in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtls)
                    {
                        DR = dtPL_BadD.NewRow();
                        DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        DR["AY"] = TPITRMod1.strAY;
                        DR["Description"] = sprPLAccount.Sheets[0].Cells[83, 5].Tag;
                        DR["Col1"] = item.PAN;
                        DR["Col2"] = item.Amount;
                        DR["Col3"] = item.Aadhaar;
                        DR["ITRType"] = "ITR-3";
                        dtPL_BadD.Rows.Add(DR);
                    }
                }

                // Row 83 shows the JSON's total for debts listed by PAN.
                sprPLAccount.Sheets[0].Cells[83, cllno].Text = ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebtAmtDtlsTotal.ToString();
            }

            if (!(ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl is null))
            {
                // Debtors without a PAN carry a full address, so dtPL_OthBadD uses ten columns:
                // the name and address parts in Col1 to Col9 and the amount in Col10.
                foreach (var item in ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersPANNotAvlblDtl)
                {
                    DR = dtPL_OthBadD.NewRow();
                    DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    DR["AY"] = TPITRMod1.strAY;
                    DR["Description"] = sprPLAccount.Sheets[0].Cells[84, 5].Tag;
                    DR["Col1"] = item.Name;
                    DR["Col2"] = item.FlatDoorBlockNumber;
                    DR["Col3"] = item.PremisesBuildingName;
                    DR["Col4"] = item.RoadStreetPostOffice;
                    DR["Col5"] = item.AreaLocality;
                    DR["Col6"] = item.TownCityDistrict;
                    // The state and country codes are not stored raw; they are converted through
                    // TPITRMod1.DecodeState and TPITRMod1.GetCountryName before being stored.
                    DR["Col7"] = TPITRMod1.DecodeState(item.StateCode);
                    DR["Col8"] = TPITRMod1.GetCountryName(item.CountryCode);
                    DR["Col9"] = item.PinCode;
                    // Val returns 0 for empty or non-numeric text, and for a pin of 0. In any of
                    // these cases the zip code replaces the pin code in Col9, so foreign addresses
                    // still get a postal code.
                    if (Conversion.Val(item.PinCode) == 0)
                        DR["Col9"] = item.ZipCode;
                    DR["Col10"] = item.Amount;
                    // Row 84 is built as a running sum instead of being copied from the JSON.
                    // Example: the cell holds 500 and this item's amount is 200, so the cell
                    // becomes 700. The sum starts from whatever the cell already held before this
                    // method ran.
                    sprPLAccount.Sheets[0].Cells[84, cllno].Text = Conversions.ToString(Conversion.Val(sprPLAccount.Sheets[0].Cells[84, cllno].Value) + Conversion.Val(item.Amount));
                    DR["ITRType"] = "ITR-3";
                    dtPL_OthBadD.Rows.Add(DR);
                }
            }

            // Amounts under one lakh, total bad debt, provisions and PBIDTA fill rows 85 to 89.
            sprPLAccount.Sheets[0].Cells[85, cllno].Text = ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.OthersAmtLt1Lakh.ToString();
            sprPLAccount.Sheets[0].Cells[86, cllno].Text = ITR3.PARTA_PL.DebitsToPL.BadDebtDtls.BadDebt.ToString();
            sprPLAccount.Sheets[0].Cells[87, cllno].Text = ITR3.PARTA_PL.DebitsToPL.ProvForBadDoubtDebt.ToString();
            sprPLAccount.Sheets[0].Cells[88, cllno].Text = ITR3.PARTA_PL.DebitsToPL.OthProvisionsExpdr.ToString();
            sprPLAccount.Sheets[0].Cells[89, cllno].Text = ITR3.PARTA_PL.DebitsToPL.PBIDTA.ToString();
            // Interest paid to non-residents, interest paid to others and total interest fill rows
            // 91 to 93; depreciation and profit before tax follow in rows 94 and 95.
            sprPLAccount.Sheets[0].Cells[91, cllno].Text = ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.NonResOtherCompany.ToString();
            sprPLAccount.Sheets[0].Cells[92, cllno].Text = ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.Others.ToString();
            sprPLAccount.Sheets[0].Cells[93, cllno].Text = ITR3.PARTA_PL.DebitsToPL.InterestExpdrtDtls.InterestExpdr.ToString();
            sprPLAccount.Sheets[0].Cells[94, cllno].Text = ITR3.PARTA_PL.DebitsToPL.DepreciationAmort.ToString();
            sprPLAccount.Sheets[0].Cells[95, cllno].Text = ITR3.PARTA_PL.DebitsToPL.PBT.ToString();
            // Tax provisions and appropriation of profit, from the current-tax provision to the
            // amount moved to the proprietor's account, fill rows 96 to 102.
            sprPLAccount.Sheets[0].Cells[96, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.ProvForCurrTax.ToString();
            sprPLAccount.Sheets[0].Cells[97, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.ProvDefTax.ToString();
            sprPLAccount.Sheets[0].Cells[98, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.ProfitAfterTax.ToString();
            sprPLAccount.Sheets[0].Cells[99, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.BalBFPrevYr.ToString();
            sprPLAccount.Sheets[0].Cells[100, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.AmtAvlAppr.ToString();
            sprPLAccount.Sheets[0].Cells[101, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.TrfToReserves.ToString();
            sprPLAccount.Sheets[0].Cells[102, cllno].Text = ITR3.PARTA_PL.TaxProvAppr.ProprietorAccBalTrf.ToString();
            // The 44AD presumptive-income section is optional. Its fields fill rows 104 to 111 in
            // an order that differs from the field order: gross turnover goes to row 107 and the
            // total to row 111.
            if (!(ITR3.PARTA_PL.PersumptiveInc44AD is null))
            {
                sprPLAccount.Sheets[0].Cells[107, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt.ToString();
                sprPLAccount.Sheets[0].Cells[104, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank.ToString();
                sprPLAccount.Sheets[0].Cells[105, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash.ToString();
                sprPLAccount.Sheets[0].Cells[106, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode.ToString();
                sprPLAccount.Sheets[0].Cells[111, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD.ToString();
                sprPLAccount.Sheets[0].Cells[109, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per.ToString();
                sprPLAccount.Sheets[0].Cells[110, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per.ToString();
            }

            // This one row index is shared by the three business-activity blocks below. Each block
            // recomputes it before use.
            short i;
            if (!(ITR3.PARTA_PL.NatOfBus44AD is null))
            {
                // Writing starts at the business-activity grid's NonEmptyRowCount. The cast to
                // short and the clamp keep the index at zero or above.
                i = (short)sprBusinessActivity.Sheets[0].NonEmptyRowCount;
                if (i < 0)
                    i = 0;
                // If the start row is the last row or beyond, one row is appended first. Example:
                // with RowCount 10 and NonEmptyRowCount 9, 9 >= 9 holds, so RowCount becomes 11.
                if (i >= sprBusinessActivity.Sheets[0].RowCount - 1)
                    sprBusinessActivity.Sheets[0].RowCount += 1;
                // For each item, the code, name and description go into columns 0 to 2 of row i.
                // Column 3 receives the literal section label, so that rows from the three
                // sections can be told apart.
                foreach (var item in ITR3.PARTA_PL.NatOfBus44AD)
                {
                    sprBusinessActivity.Sheets[0].Cells[i, 0].Text = item.CodeAD;
                    sprBusinessActivity.Sheets[0].Cells[i, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity.Sheets[0].Cells[i, 2].Text = item.Description;
                    sprBusinessActivity.Sheets[0].Cells[i, 3].Text = "44AD";
                }
            }

            // The 44ADA section is optional; its bank, cash and other-mode receipts, gross
            // receipts and total fill rows 113 to 117.
            if (!(ITR3.PARTA_PL.PersumptiveInc44ADA is null))
            {
                sprPLAccount.Sheets[0].Cells[113, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA.ToString();
                sprPLAccount.Sheets[0].Cells[114, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA.ToString();
                sprPLAccount.Sheets[0].Cells[115, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA.ToString();
                sprPLAccount.Sheets[0].Cells[116, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44ADA.GrsReceipt.ToString();
                sprPLAccount.Sheets[0].Cells[117, cllno].Text = ITR3.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA.ToString();
            }

            // Same pattern as the 44AD block. The index is read again from NonEmptyRowCount, so it
            // reflects anything the earlier block wrote, and column 3 is set to 44ADA.
            if (!(ITR3.PARTA_PL.NatOfBus44ADA is null))
            {
                i = (short)sprBusinessActivity.Sheets[0].NonEmptyRowCount;
                if (i < 0)
                    i = 0;
                if (i >= sprBusinessActivity.Sheets[0].RowCount - 1)
                    sprBusinessActivity.Sheets[0].RowCount += 1;
                foreach (var item in ITR3.PARTA_PL.NatOfBus44ADA)
                {
                    sprBusinessActivity.Sheets[0].Cells[i, 0].Text = item.CodeADA;
                    sprBusinessActivity.Sheets[0].Cells[i, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity.Sheets[0].Cells[i, 2].Text = item.Description;
                    sprBusinessActivity.Sheets[0].Cells[i, 3].Text = "44ADA";
                }
            }

            // The 44AE business codes follow the same steps, with 44AE in column 3.
            if (!(ITR3.PARTA_PL.NatOfBus44AE is null))
            {
                i = (short)sprBusinessActivity.Sheets[0].NonEmptyRowCount;
                if (i < 0)
                    i = 0;
                if (i >= sprBusinessActivity.Sheets[0].RowCount - 1)
                    sprBusinessActivity.Sheets[0].RowCount += 1;
                foreach (var item in ITR3.PARTA_PL.NatOfBus44AE)
                {
                    sprBusinessActivity.Sheets[0].Cells[i, 0].Text = item.CodeAE;
                    sprBusinessActivity.Sheets[0].Cells[i, 1].Text = item.NameOfBusiness;
                    sprBusinessActivity.Sheets[0].Cells[i, 2].Text = item.Description;
                    sprBusinessActivity.Sheets[0].Cells[i, 3].Text = "44AE";
                }
            }

            // Goods-carriage details are stored in dtPL_44AE with registration, ownership flag,
            // tonnage, holding period and income. Row 118 is written only when this list is
            // present.
            if (!(ITR3.PARTA_PL.GoodsDtlsUs44AE is null))
            {
                foreach (GoodsDtlsUs44AEJSon item in ITR3.PARTA_PL.GoodsDtlsUs44AE)
                {
                    DR = dtPL_44AE.NewRow();
                    DR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    DR["AY"] = TPITRMod1.strAY;
                    // The Tag of row 118 labels these rows, and row 118 then receives the total
                    // presumptive income under 44AE.
                    DR["Description"] = sprPLAccount.Sheets[0].Cells[118, 5].Tag;
                    DR["Col1"] = item.RegNumberGoodsCarriage;
                    DR["Col2"] = item.OwnedLeasedHiredFlag;
                    DR["Col3"] = item.TonnageCapacity;
                    DR["Col4"] = item.HoldingPeriod;
                    DR["Col5"] = item.PresumptiveIncome;
                    DR["ITRType"] = "ITR-3";
                    dtPL_44AE.Rows.Add(DR);
                }

                sprPLAccount.Sheets[0].Cells[118, cllno].Text = ITR3.PARTA_PL.TotalPrsumptvIncUs44EGoods.ToString();
            }

            // NoBooksOfAccPL is read without a null check. Business figures fill rows 120 to 125,
            // profession figures fill rows 127 to 132, and the combined total goes to row 133.
            sprPLAccount.Sheets[0].Cells[120, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceipt.ToString();
            sprPLAccount.Sheets[0].Cells[121, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode.ToString();
            sprPLAccount.Sheets[0].Cells[122, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode.ToString();
            sprPLAccount.Sheets[0].Cells[123, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfit.ToString();
            sprPLAccount.Sheets[0].Cells[124, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.Expenses.ToString();
            sprPLAccount.Sheets[0].Cells[125, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.NetProfit.ToString();
            sprPLAccount.Sheets[0].Cells[127, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf.ToString();
            sprPLAccount.Sheets[0].Cells[128, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf.ToString();
            sprPLAccount.Sheets[0].Cells[129, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf.ToString();
            sprPLAccount.Sheets[0].Cells[130, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf.ToString();
            sprPLAccount.Sheets[0].Cells[131, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.ExpensesPrf.ToString();
            sprPLAccount.Sheets[0].Cells[132, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.NetProfitPrf.ToString();
            sprPLAccount.Sheets[0].Cells[133, cllno].Text = ITR3.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession.ToString();
            // The last section covers the specified activity: turnover, gross profit, expenditure
            // and net income in rows 135 to 138.
            sprPLAccount.Sheets[0].Cells[135, cllno].Text = ITR3.PARTA_PL.TurnverFrmSpecActivity.ToString();
            sprPLAccount.Sheets[0].Cells[136, cllno].Text = ITR3.PARTA_PL.GrossProfit.ToString();
            sprPLAccount.Sheets[0].Cells[137, cllno].Text = ITR3.PARTA_PL.Expenditure.ToString();
            sprPLAccount.Sheets[0].Cells[138, cllno].Text = ITR3.PARTA_PL.NetIncomeFrmSpecActivity.ToString();
        }
    }
}
