/*
 * Copies the profit-and-loss figures from an ITR5Json object into this form's grids and detail
 * tables. ImportPartA_PL works through the manufacturing account, the trading account and PARTA_PL
 * in turn. Each single amount is passed through Conversion.Val and written as text into column 6
 * of the matching sheet row. Each repeating list becomes rows in a form-level DataTable, stamped
 * with the assessee number and assessment year from TPITRMod1 and with the Tag of column 5 of the
 * sheet row the list belongs to. Business-activity lists are appended to
 * sprBusinessActivity_Sheet1 below whatever rows it already holds.
 */
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;

namespace ElveTra {
    public partial class frmITR5_25 {
        /// <summary>
        /// Writes into sheets and tables that already exist and does not clear them first, so any
        /// cell the data leaves unset keeps its earlier contents. Detail tables gain new rows on
        /// every call. The ManufacturingAccount and TradingAccount sections, their nested VAT
        /// groups, and every optional list are null-checked and skipped when absent. The PARTA_PL
        /// chain (CreditsToPL, OthIncome, DebitsToPL, DebitPlAcnt and its sub-objects, TaxProvAppr,
        /// the presumptive-income objects and NoBooksOfAccPL) is read without checks, so those
        /// objects must be present. ITR5 is passed by ref, but this method only reads it.
        /// </summary>
        private void ImportPartA_PL(ref ITR5Json ITR5) {
            // Column 6 is the amount column on the manufacturing, trading and P&L sheets. Column 5
            // of the same rows holds the Tag values copied into the Description column of the
            // detail tables. The presumptive-income block near the end writes to column 6 by
            // literal.
            var intCol = 6;

            // When the object has no manufacturing account, the whole manufacturing sheet is left
            // as it was. Once inside this block, OpeningInventory and ClosingStock are read
            // without their own null checks.
            if (ITR5.ManufacturingAccount != null) {
                // Conversion.Val turns the field into a Double, so a string such as "2500" becomes
                // 2500 and is written back as "2500". A blank or non-numeric string becomes 0, so
                // the cell shows "0" rather than staying empty.
                sprManuAc_Sheet1.Cells[1, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckRawMat).ToString();
                sprManuAc_Sheet1.Cells[2, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs).ToString();
                sprManuAc_Sheet1.Cells[3, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngInvntryTotal).ToString();
                sprManuAc_Sheet1.Cells[4, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.Purchases).ToString();
                sprManuAc_Sheet1.Cells[5, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectWages).ToString();
                sprManuAc_Sheet1.Cells[10, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectExpenses).ToString();
                sprManuAc_Sheet1.Cells[7, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.CarriageInward).ToString();
                sprManuAc_Sheet1.Cells[8, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.PowerAndFuel).ToString();
                sprManuAc_Sheet1.Cells[9, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OthDirectExpenses).ToString();
                sprManuAc_Sheet1.Cells[12, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.IndirectWages).ToString();
                sprManuAc_Sheet1.Cells[13, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryRentAndRates).ToString();
                sprManuAc_Sheet1.Cells[14, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryInsurance).ToString();
                sprManuAc_Sheet1.Cells[15, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower).ToString();
                sprManuAc_Sheet1.Cells[16, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses).ToString();
                sprManuAc_Sheet1.Cells[17, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery).ToString();
                sprManuAc_Sheet1.Cells[18, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads).ToString();
                sprManuAc_Sheet1.Cells[19, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc).ToString();
                // The closing-stock fields fill rows 21 to 23. Row 24 then takes the cost of goods
                // produced, read from ManufacturingAccount itself rather than from ClosingStock.
                sprManuAc_Sheet1.Cells[21, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial).ToString();
                sprManuAc_Sheet1.Cells[22, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs).ToString();
                sprManuAc_Sheet1.Cells[23, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckTotal).ToString();
                sprManuAc_Sheet1.Cells[24, intCol].Text = Conversion.Val(ITR5.ManufacturingAccount.CostOfGoodsPrdcd).ToString();
            }

            // As with the manufacturing account, a missing TradingAccount leaves every
            // trading-sheet cell and the two trading detail tables unchanged.
            if (ITR5.TradingAccount != null) {
                sprTrading_Sheet1.Cells[2, intCol].Text = Conversion.Val(ITR5.TradingAccount.SaleOfGoods).ToString();
                sprTrading_Sheet1.Cells[3, intCol].Text = Conversion.Val(ITR5.TradingAccount.SaleOfServices).ToString();
                // A null list adds no rows. Each entry in the list becomes one row of dtPL_TR_OOR,
                // holding the revenue name in Col1 and the amount in Col2.
                if (ITR5.TradingAccount.OtherOperatingRevenueDtls != null) {
                    foreach (var oOor in ITR5.TradingAccount.OtherOperatingRevenueDtls) {
                        // NewRow only builds a row with the table's columns. The row belongs to
                        // the table only after Rows.Add below, so skipping that call would lose
                        // the entry.
                        var dr = dtPL_TR_OOR.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // The Tag on column 5 of trading row 4 ties each detail row to that sheet
                        // line. The same row's amount cell receives OperatingRevenueTotal just
                        // after the loop.
                        dr["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                        dr["Col1"] = oOor.OperatingRevenueName;
                        dr["Col2"] = oOor.OperatingRevenueAmt;
                        dr["ITRType"] = "ITR-5";
                        dtPL_TR_OOR.Rows.Add(dr);
                    }
                }
                // The total comes straight from the data, not from summing the detail rows added
                // above. If the list and the total disagree, both values are kept as given.
                sprTrading_Sheet1.Cells[4, intCol].Text = Conversion.Val(ITR5.TradingAccount.OperatingRevenueTotal).ToString();
                sprTrading_Sheet1.Cells[5, intCol].Text = Conversion.Val(ITR5.TradingAccount.SalesGrossReceiptsTotal).ToString();
                sprTrading_Sheet1.Cells[6, intCol].Text = Conversion.Val(ITR5.TradingAccount.GrossRcptFromProfession).ToString();
                // The VAT and GST group is optional. When it is absent, trading rows 8 to 16 are
                // not written, while rows 17 onward still are.
                if (ITR5.TradingAccount.ExciseCustomsVAT != null) {
                    sprTrading_Sheet1.Cells[8, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionExciseDuty).ToString();
                    sprTrading_Sheet1.Cells[9, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.ServiceTax).ToString();
                    sprTrading_Sheet1.Cells[10, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.VATorSaleTax).ToString();
                    sprTrading_Sheet1.Cells[11, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[12, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[13, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[14, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[15, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess).ToString();
                    sprTrading_Sheet1.Cells[16, intCol].Text = Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
                }
                // Rows 17 to 21 hold revenue from operations, closing stock of finished goods,
                // total credits, opening stock of finished goods and purchases, in that row order.
                sprTrading_Sheet1.Cells[17, intCol].Text = Conversion.Val(ITR5.TradingAccount.TotRevenueFrmOperations).ToString();
                sprTrading_Sheet1.Cells[18, intCol].Text = Conversion.Val(ITR5.TradingAccount.ClsngStckOfFinishedStcks).ToString();
                sprTrading_Sheet1.Cells[19, intCol].Text = Conversion.Val(ITR5.TradingAccount.TardingAccTotCred).ToString();
                sprTrading_Sheet1.Cells[20, intCol].Text = Conversion.Val(ITR5.TradingAccount.OpngStckOfFinishedStcks).ToString();
                sprTrading_Sheet1.Cells[21, intCol].Text = Conversion.Val(ITR5.TradingAccount.Purchases).ToString();
                // DirectExpenses is placed in row 26, after the carriage-inward and power rows.
                // Row 25 is filled with DirectExpensesTotal once the other-direct-expense list has
                // been read.
                sprTrading_Sheet1.Cells[26, intCol].Text = Conversion.Val(ITR5.TradingAccount.DirectExpenses).ToString();
                sprTrading_Sheet1.Cells[23, intCol].Text = Conversion.Val(ITR5.TradingAccount.CarriageInward).ToString();
                sprTrading_Sheet1.Cells[24, intCol].Text = Conversion.Val(ITR5.TradingAccount.PowerAndFuel).ToString();
                // Each other-direct-expense entry becomes a dtPL_TR_ODE row with its nature in
                // Col1 and its amount in Col2. The entries are tagged with row 25, the row that
                // shows DirectExpensesTotal.
                if (ITR5.TradingAccount.OtherDirectExpenses != null) {
                    foreach (var odExp in ITR5.TradingAccount.OtherDirectExpenses) {
                        var dr = dtPL_TR_ODE.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                        dr["Col1"] = odExp.NatureOfDirectExpense;
                        dr["Col2"] = odExp.Amount;
                        dr["ITRType"] = "ITR-5";
                        dtPL_TR_ODE.Rows.Add(dr);
                    }
                }
                sprTrading_Sheet1.Cells[25, intCol].Text = Conversion.Val(ITR5.TradingAccount.DirectExpensesTotal).ToString();
                // Both DutyTaxPay and its nested ExciseCustomsVAT are checked, because either one
                // can be missing. Only when both exist are rows 28 to 39 filled.
                if (ITR5.TradingAccount.DutyTaxPay != null && ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT != null) {
                    sprTrading_Sheet1.Cells[28, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty).ToString();
                    sprTrading_Sheet1.Cells[29, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty).ToString();
                    sprTrading_Sheet1.Cells[30, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty).ToString();
                    sprTrading_Sheet1.Cells[31, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty).ToString();
                    sprTrading_Sheet1.Cells[32, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax).ToString();
                    sprTrading_Sheet1.Cells[33, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax).ToString();
                    sprTrading_Sheet1.Cells[34, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[35, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[36, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[37, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
                    sprTrading_Sheet1.Cells[38, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess).ToString();
                    sprTrading_Sheet1.Cells[39, intCol].Text = Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
                }
                // The last trading rows, 40 to 43, carry cost of goods produced, gross profit and
                // the intraday trading turnover and income.
                sprTrading_Sheet1.Cells[40, intCol].Text = Conversion.Val(ITR5.TradingAccount.GoodsCostPrdcdFrmMA).ToString();
                sprTrading_Sheet1.Cells[41, intCol].Text = Conversion.Val(ITR5.TradingAccount.GrossProfitFrmBusProf).ToString();
                sprTrading_Sheet1.Cells[42, intCol].Text = Conversion.Val(ITR5.TradingAccount.IntradayTradingTurnOver).ToString();
                sprTrading_Sheet1.Cells[43, intCol].Text = Conversion.Val(ITR5.TradingAccount.IntradayTradingIncome).ToString();
            }

            // The P&L section starts here and has no null guard, unlike the account sections
            // above. Row 0 gets the gross profit carried over from the trading account, and rows 2
            // to 11 get the individual other-income heads.
            sprPLAccount_Sheet1.Cells[0, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc).ToString();
            sprPLAccount_Sheet1.Cells[2, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.RentInc).ToString();
            sprPLAccount_Sheet1.Cells[3, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Comissions).ToString();
            sprPLAccount_Sheet1.Cells[4, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Dividends).ToString();
            sprPLAccount_Sheet1.Cells[5, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.InterestInc).ToString();
            sprPLAccount_Sheet1.Cells[6, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset).ToString();
            sprPLAccount_Sheet1.Cells[7, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT).ToString();
            sprPLAccount_Sheet1.Cells[8, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv).ToString();
            sprPLAccount_Sheet1.Cells[9, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct).ToString();
            sprPLAccount_Sheet1.Cells[10, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst).ToString();
            sprPLAccount_Sheet1.Cells[11, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome).ToString();
            // Itemised other income goes to dtPL_AOI with the nature in Col1 and the amount in
            // Col2. Its Description comes from the Tag on P&L row 12.
            if (ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls != null) {
                foreach (var oi in ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls) {
                    var dr = dtPL_AOI.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    dr["Col1"] = oi.NatureOfIncome;
                    dr["Col2"] = oi.Amount;
                    dr["ITRType"] = "ITR-5";
                    dtPL_AOI.Rows.Add(dr);
                }
            }
            // Row 12 shows MiscOthIncome as given, which is the row the itemised entries above are
            // tagged with. Row 13 takes the other-income total, and row 14 the total credits.
            sprPLAccount_Sheet1.Cells[12, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome).ToString();
            sprPLAccount_Sheet1.Cells[13, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome).ToString();
            sprPLAccount_Sheet1.Cells[14, intCol].Text = Conversion.Val(ITR5.PARTA_PL.CreditsToPL.TotCreditsToPL).ToString();
            // Debit rows 15 to 20 cover freight, stores, power, rent and repairs. Row 21 is not
            // written by this method.
            sprPLAccount_Sheet1.Cells[15, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight).ToString();
            sprPLAccount_Sheet1.Cells[16, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores).ToString();
            sprPLAccount_Sheet1.Cells[17, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel).ToString();
            sprPLAccount_Sheet1.Cells[18, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr).ToString();
            sprPLAccount_Sheet1.Cells[19, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg).ToString();
            sprPLAccount_Sheet1.Cells[20, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach).ToString();
            // Employee compensation fills rows 22 to 32, and row 32 takes TotEmployeeComp as given
            // rather than a computed sum.
            sprPLAccount_Sheet1.Cells[22, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages).ToString();
            sprPLAccount_Sheet1.Cells[23, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus).ToString();
            sprPLAccount_Sheet1.Cells[24, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb).ToString();
            sprPLAccount_Sheet1.Cells[25, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash).ToString();
            sprPLAccount_Sheet1.Cells[26, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft).ToString();
            sprPLAccount_Sheet1.Cells[27, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund).ToString();
            sprPLAccount_Sheet1.Cells[28, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF).ToString();
            sprPLAccount_Sheet1.Cells[29, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund).ToString();
            sprPLAccount_Sheet1.Cells[30, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund).ToString();
            sprPLAccount_Sheet1.Cells[31, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr).ToString();
            sprPLAccount_Sheet1.Cells[32, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp).ToString();
            // The comparison is exact and case-sensitive. Only "Y" shows "Yes", while "y", "N", an
            // empty string or null all show "No".
            if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "Y") {
                sprPLAccount_Sheet1.Cells[33, intCol].Text = "Yes";
            } else {
                sprPLAccount_Sheet1.Cells[33, intCol].Text = "No";
            }
            // Row 34 takes the amount paid to non-residents whatever row 33 shows. With the flag
            // unset, a zero or missing amount still writes "0".
            sprPLAccount_Sheet1.Cells[34, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes).ToString();
            // The insurance heads fill rows 36 to 39, and row 40 gets TotInsurances as supplied.
            sprPLAccount_Sheet1.Cells[36, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur).ToString();
            sprPLAccount_Sheet1.Cells[37, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur).ToString();
            sprPLAccount_Sheet1.Cells[38, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur).ToString();
            sprPLAccount_Sheet1.Cells[39, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur).ToString();
            sprPLAccount_Sheet1.Cells[40, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances).ToString();
            sprPLAccount_Sheet1.Cells[41, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp).ToString();
            sprPLAccount_Sheet1.Cells[42, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment).ToString();
            sprPLAccount_Sheet1.Cells[43, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality).ToString();
            sprPLAccount_Sheet1.Cells[44, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference).ToString();
            sprPLAccount_Sheet1.Cells[45, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp).ToString();
            sprPLAccount_Sheet1.Cells[46, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement).ToString();
            // Commission, royalty and professional-consultancy details each use three rows in the
            // same order: non-resident other company, others, then total. This gives rows 48 to
            // 50, 52 to 54 and 56 to 58.
            sprPLAccount_Sheet1.Cells[48, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany).ToString();
            sprPLAccount_Sheet1.Cells[49, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others).ToString();
            sprPLAccount_Sheet1.Cells[50, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total).ToString();
            sprPLAccount_Sheet1.Cells[52, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany).ToString();
            sprPLAccount_Sheet1.Cells[53, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others).ToString();
            sprPLAccount_Sheet1.Cells[54, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total).ToString();
            sprPLAccount_Sheet1.Cells[56, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany).ToString();
            sprPLAccount_Sheet1.Cells[57, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others).ToString();
            sprPLAccount_Sheet1.Cells[58, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total).ToString();
            sprPLAccount_Sheet1.Cells[59, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge).ToString();
            sprPLAccount_Sheet1.Cells[60, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp).ToString();
            sprPLAccount_Sheet1.Cells[61, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp).ToString();
            sprPLAccount_Sheet1.Cells[62, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp).ToString();
            sprPLAccount_Sheet1.Cells[63, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp).ToString();
            sprPLAccount_Sheet1.Cells[64, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp).ToString();
            sprPLAccount_Sheet1.Cells[65, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp).ToString();
            sprPLAccount_Sheet1.Cells[66, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp).ToString();
            sprPLAccount_Sheet1.Cells[67, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship).ToString();
            sprPLAccount_Sheet1.Cells[68, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift).ToString();
            sprPLAccount_Sheet1.Cells[69, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation).ToString();
            // RatesTaxesPays and its ExciseCustomsVAT are read without a null check, unlike the
            // similar groups in the trading section. Rows 71 to 80 hold the duty and tax heads and
            // their total.
            sprPLAccount_Sheet1.Cells[71, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty).ToString();
            sprPLAccount_Sheet1.Cells[72, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax).ToString();
            sprPLAccount_Sheet1.Cells[73, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax).ToString();
            sprPLAccount_Sheet1.Cells[74, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess).ToString();
            sprPLAccount_Sheet1.Cells[75, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
            sprPLAccount_Sheet1.Cells[76, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax).ToString();
            sprPLAccount_Sheet1.Cells[77, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
            sprPLAccount_Sheet1.Cells[78, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
            sprPLAccount_Sheet1.Cells[79, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess).ToString();
            sprPLAccount_Sheet1.Cells[80, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();
            sprPLAccount_Sheet1.Cells[81, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee).ToString();
            sprPLAccount_Sheet1.Cells[82, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalRemuneration).ToString();

            // Each other-expense entry becomes a dtPL_OthEx row with the nature in Col1 and the
            // amount in Col2. The entries are tagged with row 83.
            if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls != null) {
                foreach (var exp in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls) {
                    var dr = dtPL_OthEx.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                    dr["Col1"] = exp.ExpenseNature;
                    dr["Col2"] = exp.Amount;
                    dr["ITRType"] = "ITR-5";
                    dtPL_OthEx.Rows.Add(dr);
                }
            }
            // Unlike the neighbouring cells, this value goes through Conversions.ToString without
            // Val. The cell shows the field's own string form, not a figure normalised to a
            // Double.
            sprPLAccount_Sheet1.Cells[83, intCol].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            // The bad-debt group is optional. When it is missing, rows 84 to 87 and both bad-debt
            // tables are left untouched, and processing continues at row 88.
            if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls != null) {
                if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls != null) {
                    // Each bad debt listed with a PAN becomes a dtPL_BadD row holding the PAN, the
                    // amount, and in Col3 the Aadhaar value as returned by TPITRMod1.TrimSpaces.
                    foreach (var bd in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls) {
                        var dr = dtPL_BadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                        dr["Col1"] = bd.PAN;
                        dr["Col2"] = bd.Amount;
                        dr["Col3"] = TPITRMod1.TrimSpaces(bd.Aadhaar);
                        dr["ITRType"] = "ITR-5";
                        dtPL_BadD.Rows.Add(dr);
                    }
                }
                // Row 84 takes the supplied total for PAN-wise bad debts. It is written even when
                // the PAN-wise list itself was null.
                sprPLAccount_Sheet1.Cells[84, intCol].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal);
                // Bad debts for parties without a PAN carry a full address. Each entry becomes a
                // dtPL_OthBadD row with columns Col1 to Col10 in address order, ending with the
                // amount.
                if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl != null) {
                    foreach (var bd in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl) {
                        var dr = dtPL_OthBadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
                        dr["Col1"] = bd.Name;
                        dr["Col2"] = bd.FlatDoorBlockNumber;
                        dr["Col3"] = bd.PremisesBuildingName;
                        dr["Col4"] = bd.RoadStreetPostOffice;
                        dr["Col5"] = bd.AreaLocality;
                        dr["Col6"] = bd.TownCityDistrict;
                        // State and country are stored as returned by TPITRMod1.DecodeState and
                        // GetCountryName, not as the raw codes from the data.
                        dr["Col7"] = TPITRMod1.DecodeState(bd.StateCode);
                        dr["Col8"] = TPITRMod1.GetCountryName(bd.CountryCode);
                        dr["Col9"] = bd.PinCode;
                        // Col9 defaults to the PIN code. If that value reads as 0 through Val, for
                        // example when it is blank, the ZipCode replaces it. An entry with neither
                        // value ends up with whatever ZipCode holds.
                        if (Conversion.Val(bd.PinCode) == 0) {
                            dr["Col9"] = bd.ZipCode;
                        }
                        dr["Col10"] = bd.Amount;
                        // Row 85 keeps a running sum that is updated inside the loop. It reads the
                        // cell's current Value, adds this entry's amount and writes the result
                        // back. With a cell starting at 0 and amounts 40000 and 25000, the cell
                        // becomes 40000, then 65000. Any value already in the cell before the loop
                        // is included in the sum.
                        sprPLAccount_Sheet1.Cells[85, intCol].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[85, intCol].Value) + Conversion.Val(bd.Amount)).ToString();
                        dr["ITRType"] = "ITR-5";
                        dtPL_OthBadD.Rows.Add(dr);
                    }
                }
                // Rows 86 and 87 take the small-amount bad debts and the overall bad-debt figure,
                // still inside the BadDebtDtls guard.
                sprPLAccount_Sheet1.Cells[86, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh).ToString();
                sprPLAccount_Sheet1.Cells[87, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt).ToString();
            }
            // These rows are written whether or not the bad-debt group existed. Row 90 receives
            // PBIDTA as given.
            sprPLAccount_Sheet1.Cells[88, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt).ToString();
            sprPLAccount_Sheet1.Cells[89, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr).ToString();
            sprPLAccount_Sheet1.Cells[90, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA).ToString();
            // The interest details fill rows 93, 94, 96 and 97, and row 98 gets the InterestExpdr
            // figure as supplied.
            sprPLAccount_Sheet1.Cells[93, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany).ToString();
            sprPLAccount_Sheet1.Cells[94, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others).ToString();
            sprPLAccount_Sheet1.Cells[96, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResPartners).ToString();
            sprPLAccount_Sheet1.Cells[97, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResOthers).ToString();
            sprPLAccount_Sheet1.Cells[98, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr).ToString();
            sprPLAccount_Sheet1.Cells[99, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort).ToString();
            // Row 99 holds depreciation and row 100 the profit before tax. Rows 101 to 107 then
            // follow the tax provisions, profit after tax, brought-forward balance, amount
            // available, transfer to reserves and partner-account transfer.
            sprPLAccount_Sheet1.Cells[100, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT).ToString();
            sprPLAccount_Sheet1.Cells[101, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax).ToString();
            sprPLAccount_Sheet1.Cells[102, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax).ToString();
            sprPLAccount_Sheet1.Cells[103, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax).ToString();
            sprPLAccount_Sheet1.Cells[104, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr).ToString();
            sprPLAccount_Sheet1.Cells[105, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr).ToString();
            sprPLAccount_Sheet1.Cells[106, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves).ToString();
            sprPLAccount_Sheet1.Cells[107, intCol].Text = Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf).ToString();

            // The index i is shared by the three business-activity blocks below. Each block resets
            // it from the sheet's current fill level, so a later block starts after the rows an
            // earlier one wrote.
            short i = 0;
            if (ITR5.PARTA_PL.NatOfBus44AD != null) {
                // NonEmptyRowCount gives the first row to write, so new entries follow any rows
                // already on the sheet. The value is narrowed to short to match i.
                i = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;

                if (i < 0)
                    i = 0;
                // If the starting row is at or past the last row, one row is added first. This
                // keeps a spare empty row below the first row to be written.
                if (i >= sprBusinessActivity_Sheet1.RowCount - 1) {
                    FarPoint.Win.Spread.SheetView argSpread = sprBusinessActivity_Sheet1;
                    argSpread.RowCount = (argSpread.RowCount + 1);
                }
                // Each nature-of-business entry fills one row: code, name, description, and in
                // column 3 the section label that tells 44AD, 44ADA and 44AE entries apart.
                foreach (var bus in ITR5.PARTA_PL.NatOfBus44AD) {
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = bus.CodeAD;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = bus.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = bus.Description;
                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
                    i++;
                    // The sheet grows one row at a time so there is always an empty row after the
                    // last entry written. With RowCount 5 and three filled rows, i starts at 3.
                    // After writing row 3, i becomes 4 and RowCount becomes 6. After writing row
                    // 4, i becomes 5 and RowCount becomes 7.
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount = (sprBusinessActivity_Sheet1.RowCount + 1);
                }
            }
            // These cells get the raw field values through Value, with no Val conversion. A
            // missing field therefore does not become "0" as in the other rows. The rows are
            // assigned out of order, but each assignment is independent, so the order of the
            // statements does not matter.
            sprPLAccount_Sheet1.Cells[112, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt;
            sprPLAccount_Sheet1.Cells[109, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank;
            sprPLAccount_Sheet1.Cells[110, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash;
            sprPLAccount_Sheet1.Cells[111, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode;
            sprPLAccount_Sheet1.Cells[116, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD;
            sprPLAccount_Sheet1.Cells[114, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per;
            sprPLAccount_Sheet1.Cells[115, 6].Value = ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per;

            // Same fill pattern as the 44AD block. Because the start is recomputed from
            // NonEmptyRowCount, 44ADA entries land below any 44AD entries written just before.
            if (ITR5.PARTA_PL.NatOfBus44ADA != null) {
                i = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;

                if (i < 0)
                    i = 0;
                if (i >= sprBusinessActivity_Sheet1.RowCount - 1) {
                    FarPoint.Win.Spread.SheetView argSpread1 = sprBusinessActivity_Sheet1;
                    argSpread1.RowCount = (argSpread1.RowCount + 1);
                }
                foreach (var bus in ITR5.PARTA_PL.NatOfBus44ADA) {
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = bus.CodeADA;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = bus.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = bus.Description;
                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
                    i++;
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount = (sprBusinessActivity_Sheet1.RowCount + 1);
                }
            }
            // Rows 118 to 122 hold the 44ADA receipt split by mode, the gross receipt and the
            // presumptive income.
            sprPLAccount_Sheet1.Cells[118, intCol].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA).ToString();
            sprPLAccount_Sheet1.Cells[119, intCol].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA).ToString();
            sprPLAccount_Sheet1.Cells[120, intCol].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA).ToString();
            sprPLAccount_Sheet1.Cells[121, intCol].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsReceipt).ToString();
            sprPLAccount_Sheet1.Cells[122, intCol].Text = Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA).ToString();
            // Third use of the shared row-append pattern, labelled 44AE in column 3.
            if (ITR5.PARTA_PL.NatOfBus44AE != null) {
                i = (short)sprBusinessActivity_Sheet1.NonEmptyRowCount;

                if (i < 0)
                    i = 0;
                if (i >= sprBusinessActivity_Sheet1.RowCount - 1) {
                    FarPoint.Win.Spread.SheetView argSpread2 = sprBusinessActivity_Sheet1;
                    argSpread2.RowCount = (argSpread2.RowCount + 1);
                }
                foreach (var bus in ITR5.PARTA_PL.NatOfBus44AE) {
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = bus.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = bus.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = bus.Description;
                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
                    i++;
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount = (sprBusinessActivity_Sheet1.RowCount + 1);
                }
            }
            // Each goods-carriage entry becomes a dtPL_44AE row holding the registration number,
            // the owned, leased or hired flag, tonnage, holding period and presumptive income. The
            // rows are tagged with the Tag on P&L row 123.
            if (ITR5.PARTA_PL.GoodsDtlsUs44AE != null) {
                foreach (var goods in ITR5.PARTA_PL.GoodsDtlsUs44AE) {
                    var dr = dtPL_44AE.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
                    dr["Col1"] = goods.RegNumberGoodsCarriage;
                    dr["Col2"] = goods.OwnedLeasedHiredFlag;
                    dr["Col3"] = goods.TonnageCapacity;
                    dr["Col4"] = goods.HoldingPeriod;
                    dr["Col5"] = goods.PresumptiveIncome;
                    dr["ITRType"] = "ITR-5";
                    dtPL_44AE.Rows.Add(dr);
                }
                // This write runs only when the goods list is present and sets row 123 from
                // TotalPrsumptvIncUs44EGoods.
                sprPLAccount_Sheet1.Cells[123, intCol].Text = Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44EGoods).ToString();
            }
            sprPLAccount_Sheet1.Cells[123, intCol].Text = Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44E).ToString();
            // This figure goes to a text box on the form, not to a sheet cell. It is formatted
            // through Val like the grid amounts.
            txtSalRemrtnToPartnerFirm.Text = Conversion.Val(ITR5.PARTA_PL.SalRemrtnToPartnerFirm).ToString();
            // The no-books-of-account figures for business fill rows 125 to 130.
            sprPLAccount_Sheet1.Cells[125, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceipt).ToString();
            sprPLAccount_Sheet1.Cells[126, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode).ToString();
            sprPLAccount_Sheet1.Cells[127, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode).ToString();
            sprPLAccount_Sheet1.Cells[128, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfit).ToString();
            sprPLAccount_Sheet1.Cells[129, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.Expenses).ToString();
            sprPLAccount_Sheet1.Cells[130, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfit).ToString();
            // The fields ending in Prf are the profession counterparts. They fill rows 132 to 137,
            // and row 138 gets the combined total as supplied.
            sprPLAccount_Sheet1.Cells[132, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf).ToString();
            sprPLAccount_Sheet1.Cells[133, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf).ToString();
            sprPLAccount_Sheet1.Cells[134, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf).ToString();
            sprPLAccount_Sheet1.Cells[135, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf).ToString();
            sprPLAccount_Sheet1.Cells[136, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.ExpensesPrf).ToString();
            sprPLAccount_Sheet1.Cells[137, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfitPrf).ToString();
            sprPLAccount_Sheet1.Cells[138, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession).ToString();
            // The final rows, 140 to 143, take turnover, gross profit, expenditure and net income
            // for the specified activity. Nothing is written to the sheets after this.
            sprPLAccount_Sheet1.Cells[140, intCol].Text = Conversion.Val(ITR5.PARTA_PL.TurnverFrmSpecActivity).ToString();
            sprPLAccount_Sheet1.Cells[141, intCol].Text = Conversion.Val(ITR5.PARTA_PL.GrossProfit).ToString();
            sprPLAccount_Sheet1.Cells[142, intCol].Text = Conversion.Val(ITR5.PARTA_PL.Expenditure).ToString();
            sprPLAccount_Sheet1.Cells[143, intCol].Text = Conversion.Val(ITR5.PARTA_PL.NetIncomeFrmSpecActivity).ToString();
        }
    }
}
