/*
 * Copies the Part A profit-and-loss figures of a parsed ITR-6 return object into the form's
 * FarPoint sheets and into several DataTables that hold repeating detail lines. Scalar amounts go
 * into column 6 of the manufacturing, trading and P&L sheets at fixed row positions, many of them
 * after passing through Conversion.Val. Each list in the JSON becomes one new DataRow per item:
 * other operating revenue, other direct expenses, other income, other expenses, bad debts and 44AE
 * goods carriages. Every such row is stamped with the assessee number and assessment year held in
 * TPITRMod1 and with the Tag of the sheet's matching column-5 cell. Business codes under 44AE are
 * appended to the business activity sheet, and receipts without books of account are placed on the
 * sheet by section code.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// The method only reads from the ref parameter and never reassigns it. The manufacturing
        /// and trading blocks are skipped when their accounts are null. PARTA_PL, CreditsToPL,
        /// OthIncome, DebitsToPL, DebitPlAcnt, TaxProvAppr and sub-objects such as EmployeeComp,
        /// Insurances and RatesTaxesPays are dereferenced without checks, so they must be present.
        /// Otherwise a NullReferenceException stops the import partway, with earlier cells already
        /// filled. TPITRMod1.intAssesseeNo and strAY must be set beforehand, because every detail
        /// row copies them.
        /// </summary>
        private void ImportPartA_PL(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Manufacturing Account
            if (!ReferenceEquals(ITR6.ManufacturingAccount, null))
            {
                // Column 6 holds the amount for each sheet line. Conversion.Val reads only the
                // leading number of its argument's text: "1500" gives 1500, "12abc" gives 12, and
                // text with no leading digits gives 0. The result is then written back as text.
                // OpeningInventory and ClosingStock are not null-checked inside this block.
                sprManuAc_Sheet1.Cells[1, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                sprManuAc_Sheet1.Cells[2, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                sprManuAc_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                sprManuAc_Sheet1.Cells[4, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.Purchases));
                sprManuAc_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectWages));
                // DirectExpenses goes to row 10, below its parts at rows 7 to 9 (carriage inward,
                // power and fuel, other direct expenses), which are written next. Rows 6 and 11
                // are not touched here.
                sprManuAc_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses));
                sprManuAc_Sheet1.Cells[7, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.CarriageInward));
                sprManuAc_Sheet1.Cells[8, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                sprManuAc_Sheet1.Cells[9, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                // Factory overhead items fill rows 12 to 17 and their total goes to row 18. Row 19
                // then receives the total debits of the manufacturing account.
                sprManuAc_Sheet1.Cells[12, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.IndirectWages));
                sprManuAc_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                sprManuAc_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                sprManuAc_Sheet1.Cells[15, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                sprManuAc_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                sprManuAc_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                sprManuAc_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                sprManuAc_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                // Closing stock values come from ClosingStock rather than OpeningInventory and
                // fill rows 21 to 23. Row 20 is left alone.
                sprManuAc_Sheet1.Cells[21, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                sprManuAc_Sheet1.Cells[22, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                sprManuAc_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                // No total is recomputed in this method; each total row shows the value carried in
                // the JSON, as this cost-of-goods figure does.
                sprManuAc_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.CostOfGoodsPrdcd));
            }

            // Trading Account
            if (!ReferenceEquals(ITR6.TradingAccount, null))
            {
                // The trading sheet starts at row 2; rows 0 and 1 are not written.
                sprTrading_Sheet1.Cells[2, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfGoods));
                sprTrading_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfServices));

                // Detail lists are optional. A null list is skipped, and an empty list adds no
                // rows either.
                if (!ReferenceEquals(ITR6.TradingAccount.OtherOperatingRevenueDtls, null))
                {
                    foreach (var ooRev in ITR6.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        // One row per item is appended to dtPL_TR_OOR. This method does not clear
                        // the table first, so importing the same return twice appends the same
                        // lines again.
                        var dr = dtPL_TR_OOR.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // Description is the Tag object of the label cell in column 5 of row 4.
                        // Row 4 is the same row whose column 6 receives OperatingRevenueTotal just
                        // below, which links the detail lines to that sheet line.
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
                        dr["Col1"] = ooRev.OperatingRevenueName;
                        // Name and amount are stored exactly as they come from the JSON, with no
                        // Val step.
                        dr["Col2"] = ooRev.OperatingRevenueAmt;
                        dr["ITRType"] = "ITR-6";
                        dtPL_TR_OOR.Rows.Add(dr);
                    }
                }

                // The total is written after the detail loop. The loop only touches the DataTable,
                // so this order does not change the cell.
                sprTrading_Sheet1.Cells[4, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OperatingRevenueTotal));
                sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SalesGrossReceiptsTotal));
                sprTrading_Sheet1.Cells[6, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossRcptFromProfession));

                // Rows 8 to 15 receive the individual duties and row 16 the supplied total. When
                // the block is null, these cells keep whatever they held before.
                if (!ReferenceEquals(ITR6.TradingAccount.ExciseCustomsVAT, null))
                {
                    sprTrading_Sheet1.Cells[8, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[9, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[11, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[12, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[15, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
                }

                sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotRevenueFrmOperations));
                sprTrading_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ClsngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TardingAccTotCred));
                sprTrading_Sheet1.Cells[20, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OpngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[21, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.Purchases));
                // DirectExpenses lands on row 26, after its components at rows 23 to 25. Row 25 is
                // filled with TotOthDirectExpenses further down, and row 22 is not written.
                sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DirectExpenses));
                sprTrading_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.CarriageInward));
                sprTrading_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.PowerAndFuel));

                // These details are keyed to the Tag of row 25's label cell, and row 25's column 6
                // receives TotOthDirectExpenses after the loop.
                if (!ReferenceEquals(ITR6.TradingAccount.OtherDirectExpenses, null))
                {
                    foreach (var odExp in ITR6.TradingAccount.OtherDirectExpenses)
                    {
                        var dr = dtPL_TR_ODE.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
                        dr["Col1"] = odExp.NatureOfDirectExpense;
                        dr["Col2"] = odExp.Amount;
                        dr["ITRType"] = "ITR-5";
                        dtPL_TR_ODE.Rows.Add(dr);
                    }
                }

                sprTrading_Sheet1.Cells[25, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotOthDirectExpenses));

                // Only DutyTaxPay is null-checked. Its nested ExciseCustomsVAT is dereferenced
                // directly, so it must exist whenever DutyTaxPay does. Rows 28 to 38 take the
                // duties and row 39 the total.
                if (!ReferenceEquals(ITR6.TradingAccount.DutyTaxPay, null))
                {
                    sprTrading_Sheet1.Cells[28, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
                    sprTrading_Sheet1.Cells[29, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
                    sprTrading_Sheet1.Cells[30, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
                    sprTrading_Sheet1.Cells[31, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[33, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[34, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[35, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[36, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[37, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[38, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
                }

                // Rows 40 to 43 close the trading sheet: goods cost from the manufacturing
                // account, gross profit, and the intraday turnover and income.
                sprTrading_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GoodsCostPrdcdFrmMA));
                sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossProfitFrmBusProf));
                sprTrading_Sheet1.Cells[42, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingTurnOver));
                sprTrading_Sheet1.Cells[43, 6].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingIncome));
            }

            // P&L Account
            sprPLAccount_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
            // Row 1 of the P&L sheet is skipped; the other-income items run from row 2 to row 11.
            sprPLAccount_Sheet1.Cells[2, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc));
            sprPLAccount_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions));
            sprPLAccount_Sheet1.Cells[4, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends));
            sprPLAccount_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
            sprPLAccount_Sheet1.Cells[6, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
            sprPLAccount_Sheet1.Cells[7, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
            sprPLAccount_Sheet1.Cells[8, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
            sprPLAccount_Sheet1.Cells[9, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
            sprPLAccount_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
            sprPLAccount_Sheet1.Cells[11, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));

            // Other-income details take their Description from the Tag of row 12's label cell. Row
            // 12's column 6 then receives MiscOthIncome.
            if (!ReferenceEquals(ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls, null))
            {
                foreach (var oId in ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    var dr = dtPL_AOI.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                    dr["Col1"] = oId.NatureOfIncome;
                    dr["Col2"] = oId.Amount;
                    dr["ITRType"] = "ITR-5";
                    dtPL_AOI.Rows.Add(dr);
                }
            }

            sprPLAccount_Sheet1.Cells[12, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
            // Row 14 carries the supplied total of credits and closes the credit side. The debit
            // side starts at row 15.
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL));

            // Debit to Profit and Loss Account
            sprPLAccount_Sheet1.Cells[15, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));
            sprPLAccount_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
            sprPLAccount_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
            sprPLAccount_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));
            sprPLAccount_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
            sprPLAccount_Sheet1.Cells[20, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));

            // Employee compensation fills rows 22 to 31, with the total on row 32. Row 21 is not
            // written.
            sprPLAccount_Sheet1.Cells[22, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
            sprPLAccount_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));
            sprPLAccount_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));
            sprPLAccount_Sheet1.Cells[25, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
            sprPLAccount_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
            sprPLAccount_Sheet1.Cells[27, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
            sprPLAccount_Sheet1.Cells[28, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
            sprPLAccount_Sheet1.Cells[29, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
            sprPLAccount_Sheet1.Cells[30, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
            sprPLAccount_Sheet1.Cells[31, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));

            // With TextCompare false the comparison is exact and case-sensitive, so only "Y" or
            // "N" is recognised. A lowercase letter, null or any other value leaves row 33
            // unchanged.
            if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, 6].Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", false) == 0)
            {
                sprPLAccount_Sheet1.Cells[33, 6].Text = "No";
            }

            // The amount paid to non-residents is written whatever the flag above says.
            sprPLAccount_Sheet1.Cells[34, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));

            // Insurance items fill rows 36 to 39, with their total on row 40. Row 35 is not
            // written.
            sprPLAccount_Sheet1.Cells[36, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
            sprPLAccount_Sheet1.Cells[37, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
            sprPLAccount_Sheet1.Cells[38, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
            sprPLAccount_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));

            sprPLAccount_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
            sprPLAccount_Sheet1.Cells[42, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
            sprPLAccount_Sheet1.Cells[43, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
            sprPLAccount_Sheet1.Cells[44, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
            sprPLAccount_Sheet1.Cells[45, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
            sprPLAccount_Sheet1.Cells[46, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));

            // Commission, royalty and professional fees each take three rows: non-resident other
            // company, others, and total. Rows 47, 51 and 55 sit between the groups and are not
            // written.
            sprPLAccount_Sheet1.Cells[48, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[49, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));

            sprPLAccount_Sheet1.Cells[52, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[53, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));

            sprPLAccount_Sheet1.Cells[56, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[57, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));

            sprPLAccount_Sheet1.Cells[59, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
            sprPLAccount_Sheet1.Cells[60, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
            sprPLAccount_Sheet1.Cells[61, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
            sprPLAccount_Sheet1.Cells[62, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
            sprPLAccount_Sheet1.Cells[63, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
            sprPLAccount_Sheet1.Cells[64, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
            sprPLAccount_Sheet1.Cells[65, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
            sprPLAccount_Sheet1.Cells[66, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
            sprPLAccount_Sheet1.Cells[67, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
            sprPLAccount_Sheet1.Cells[68, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
            sprPLAccount_Sheet1.Cells[69, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));

            // Rates and taxes fill rows 71 to 80. Unlike the trading sheet's duty blocks, this
            // block includes a Cess line on row 74.
            sprPLAccount_Sheet1.Cells[71, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
            sprPLAccount_Sheet1.Cells[72, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
            sprPLAccount_Sheet1.Cells[73, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
            sprPLAccount_Sheet1.Cells[74, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
            sprPLAccount_Sheet1.Cells[75, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
            sprPLAccount_Sheet1.Cells[76, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
            sprPLAccount_Sheet1.Cells[77, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
            sprPLAccount_Sheet1.Cells[78, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            sprPLAccount_Sheet1.Cells[79, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));

            sprPLAccount_Sheet1.Cells[81, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));

            // Other-expense details are keyed to the Tag of row 82's label cell.
            if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls, null))
            {
                foreach (var otherExp in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    var dr = dtPL_OthEx.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                    dr["Col1"] = otherExp.ExpenseNature;
                    dr["Col2"] = otherExp.Amount;
                    dr["ITRType"] = "ITR-6";
                    dtPL_OthEx.Rows.Add(dr);
                }
            }

            // From here on, many P&L values are written with Conversions.ToString alone, with no
            // Val step. The cell therefore shows the value's own string form rather than a number
            // parsed from it.
            sprPLAccount_Sheet1.Cells[82, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);

            // Row 83 is set to the number 0 before bad-debt lines are summed into it. This happens
            // even when BadDebtDtls is null, so that case shows 0.
            sprPLAccount_Sheet1.Cells[83, 6].Value = 0;

            if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls, null))
            {
                if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls, null))
                {
                    foreach (var bdamt in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        var dr = dtPL_BadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
                        dr["Col1"] = bdamt.PAN;
                        dr["Col2"] = bdamt.Amount;
                        // This keeps a running total. Each pass reads the cell's Value back
                        // through Val and adds the item's amount. For amounts 1000 and 2500:
                        // 0+1000 = 1000, then 1000+2500 = 3500. Writing through Value keeps the
                        // cell numeric.
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(bdamt.Amount);
                        dr["ITRType"] = "ITR-6";
                        dtPL_BadD.Rows.Add(dr);
                    }
                }

                // Row 84 is reset to "0" only inside the BadDebtDtls block. When BadDebtDtls is
                // null, row 84 keeps its earlier content.
                sprPLAccount_Sheet1.Cells[84, 6].Text = Conversions.ToString(0);

                if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl, null))
                {
                    foreach (var othPANNotAvlbl in ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        // Each debtor without a PAN becomes a row with ten columns: name, five
                        // address parts, state, country, postal code and amount.
                        var dr = dtPL_OthBadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
                        dr["Col1"] = othPANNotAvlbl.Name;
                        dr["Col2"] = othPANNotAvlbl.FlatDoorBlockNumber;
                        dr["Col3"] = othPANNotAvlbl.PremisesBuildingName;
                        dr["Col4"] = othPANNotAvlbl.RoadStreetPostOffice;
                        dr["Col5"] = othPANNotAvlbl.AreaLocality;
                        dr["Col6"] = othPANNotAvlbl.TownCityDistrict;
                        // State and country codes go through TPITRMod1.DecodeState and
                        // TPITRMod1.GetCountryName before they are stored.
                        dr["Col7"] = TPITRMod1.DecodeState(othPANNotAvlbl.StateCode);
                        dr["Col8"] = TPITRMod1.GetCountryName(othPANNotAvlbl.CountryCode);
                        dr["Col9"] = othPANNotAvlbl.PinCode;
                        // Val of PinCode is 0 when the value is missing, blank, zero or has no
                        // leading digits, and then ZipCode replaces it. A PinCode of "123456"
                        // stays; an empty one gives way to ZipCode.
                        if (Conversion.Val(othPANNotAvlbl.PinCode) == 0d)
                        {
                            dr["Col9"] = othPANNotAvlbl.ZipCode;
                        }
                        dr["Col10"] = othPANNotAvlbl.Amount;
                        // Row 84 is summed like row 83: it reads the cell's Value back, adds this
                        // amount and writes the result through Text.
                        sprPLAccount_Sheet1.Cells[84, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val(othPANNotAvlbl.Amount));
                        dr["ITRType"] = "ITR-6";
                        dtPL_OthBadD.Rows.Add(dr);
                    }
                }

                // Rows 85 and 86 come straight from the JSON. They are not derived from the two
                // lists summed above.
                sprPLAccount_Sheet1.Cells[85, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }

            // Provisions and PBIDTA fill rows 87 to 89. Row 90 is not written.
            sprPLAccount_Sheet1.Cells[87, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprPLAccount_Sheet1.Cells[88, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA);

            // The interest block fills rows 91 to 93. When it is null, these cells keep their
            // earlier content.
            if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls, null))
            {
                sprPLAccount_Sheet1.Cells[91, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[92, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
                sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            }

            // Depreciation and profit before tax go to rows 94 and 95. Tax provisions then fill
            // rows 96 to 100 from TaxProvAppr, which is not null-checked.
            sprPLAccount_Sheet1.Cells[94, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT);
            sprPLAccount_Sheet1.Cells[96, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr);
            // Appropriation rows 102 to 107 are stored as numbers through Value rather than as
            // text, and Val turns anything non-numeric into 0. Row 101 is not written.
            sprPLAccount_Sheet1.Cells[102, 6].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprPLAccount_Sheet1.Cells[103, 6].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprPLAccount_Sheet1.Cells[104, 6].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprPLAccount_Sheet1.Cells[105, 6].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprPLAccount_Sheet1.Cells[106, 6].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprPLAccount_Sheet1.Cells[107, 6].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            // Row 108 goes back to text output and ends the fixed P&L rows before the presumptive
            // sections.
            sprPLAccount_Sheet1.Cells[108, 6].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));

            // Business Activity Table
            if (!ReferenceEquals(ITR6.PARTA_PL.NatOfBus44AE, null))
            {
                foreach (var nob in ITR6.PARTA_PL.NatOfBus44AE)
                {
                    // NonEmptyRowCount serves as the index of the next free row, so entries are
                    // appended below rows already filled. A negative result is clamped to 0.
                    short intRow = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;
                    if (intRow < 0)
                    {
                        intRow = 0;
                    }

                    // When the next free row is the sheet's last row or beyond it, one row is
                    // added. With RowCount 5 and 4 filled rows, 4 >= 4, so RowCount becomes 6 and
                    // row 4 is written, leaving row 5 spare.
                    if (intRow >= sprBusinessActivity_Sheet1.RowCount - 1)
                    {
                        // Both locals point to the same sheet; together they raise RowCount by
                        // exactly one.
                        FarPoint.Win.Spread.SheetView sheetView1 = sprBusinessActivity_Sheet1;
                        FarPoint.Win.Spread.SheetView sheetView2 = sheetView1;
                        sheetView1.RowCount = sheetView2.RowCount + 1;
                    }

                    // Column 1 takes the name, column 0 the code, column 2 the description and
                    // column 4 the "44AE" marker. Column 3 is left as it is.
                    sprBusinessActivity_Sheet1.Cells[intRow, 1].Text = nob.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[intRow, 0].Text = nob.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[intRow, 2].Text = nob.Description;
                    sprBusinessActivity_Sheet1.Cells[intRow, 4].Text = "44AE";
                }
            }

            // 44AE Goods Details
            if (!ReferenceEquals(ITR6.PARTA_PL.GoodsDtlsUs44AE, null))
            {
                // Each goods carriage becomes a five-column row in dtPL_44AE. It is keyed to the
                // Tag of row 109's label cell, and no Val step is applied to its values.
                foreach (var gud in ITR6.PARTA_PL.GoodsDtlsUs44AE)
                {
                    var dr = dtPL_44AE.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, 5].Tag);
                    dr["Col1"] = gud.RegNumberGoodsCarriage;
                    dr["Col2"] = gud.OwnedLeasedHiredFlag;
                    dr["Col3"] = gud.TonnageCapacity;
                    dr["Col4"] = gud.HoldingPeriod;
                    dr["Col5"] = gud.PresumptiveIncome;
                    dr["ITRType"] = "ITR-6";
                    dtPL_44AE.Rows.Add(dr);
                }
            }

            // The presumptive income total on row 109 is taken from the JSON, not summed from the
            // list above.
            sprPLAccount_Sheet1.Cells[109, 6].Text = Conversions.ToString(ITR6.PARTA_PL.TotalPrsumptvIncUs44E);

            if (!ReferenceEquals(ITR6.PARTA_PL.NoBooksOfAccPLDetails, null))
            {
                foreach (var nob in ITR6.PARTA_PL.NoBooksOfAccPLDetails)
                {
                    // Gross receipts go to rows 111 to 114 and net profit to rows 116 to 119, five
                    // rows apart for the same section. An unlisted or null section matches no case
                    // and is ignored. If a section appears twice, the later entry overwrites the
                    // earlier one.
                    string section = nob.Section;
                    switch (section)
                    {
                        case "44B":
                            {
                                sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(nob.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(nob.NetProfit);
                                break;
                            }

                        case "44BB":
                            {
                                sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(nob.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[117, 6].Text = Conversions.ToString(nob.NetProfit);
                                break;
                            }

                        case "44BBA":
                            {
                                sprPLAccount_Sheet1.Cells[113, 6].Text = Conversions.ToString(nob.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[118, 6].Text = Conversions.ToString(nob.NetProfit);
                                break;
                            }

                        case "44BBB":
                            {
                                sprPLAccount_Sheet1.Cells[114, 6].Text = Conversions.ToString(nob.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[119, 6].Text = Conversions.ToString(nob.NetProfit);
                                break;
                            }
                    }
                }
            }

            // Rows 115 and 120 receive the supplied totals. They are not summed from the
            // per-section entries above.
            if (!ReferenceEquals(ITR6.PARTA_PL.NoBooksOfAccPL, null))
            {
                sprPLAccount_Sheet1.Cells[115, 6].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
                sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit);
            }
        }
    }
}
