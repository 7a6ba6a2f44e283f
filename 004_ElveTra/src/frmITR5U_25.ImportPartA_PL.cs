/*
 * Copies the Part A profit-and-loss figures of an ITR-5 JSON object into this form. Single amounts
 * go into fixed cells of the manufacturing, trading and P&L spread sheets, nearly all in column 6.
 * Repeating detail lists become new rows in per-schedule DataTables, each stamped with the current
 * assessee number, assessment year and "ITR-5". Nature-of-business entries for 44AD, 44ADA and
 * 44AE are appended after the last filled row of the business activity sheet. Nothing is cleared
 * first: cells this code does not name keep their values, and table rows add to whatever the
 * tables already hold.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Windows.Forms;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// ITR5 is only read here and is never reassigned. ManufacturingAccount, TradingAccount and
        /// some nested lists are checked for null. PARTA_PL and its other nested objects, such as
        /// CreditsToPL.OthIncome, DebitsToPL.DebitPlAcnt.EmployeeComp and PersumptiveInc44AD, are
        /// dereferenced directly, so a JSON object without them throws NullReferenceException
        /// partway through, after the earlier cells have already been filled.
        /// </summary>
        private void ImportPartA_PL(ref ITR5Json ITR5)
        {
            // Value column shared by all three account sheets. Column 5 of the same rows supplies
            // the Tag used as Description for detail-table rows. Some later statements write the
            // literal 6, which is the same column.
            short col = 6;

            // The whole manufacturing block is skipped when the account is absent, so its cells
            // keep their earlier contents. Inside the block, OpeningInventory and ClosingStock
            // have no checks of their own.
            if (ITR5.ManufacturingAccount is object)
            {
                // Conversion.Val reads the leading number of the value and returns a double, so
                // text without a leading number becomes 0. Conversions.ToString then turns that
                // double back into cell text. For example, "125000" is written as "125000", and a
                // non-numeric value is written as "0".
                this.sprManuAc_Sheet1.Cells[1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                this.sprManuAc_Sheet1.Cells[2, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                this.sprManuAc_Sheet1.Cells[3, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                this.sprManuAc_Sheet1.Cells[4, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.Purchases));
                this.sprManuAc_Sheet1.Cells[5, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectWages));
                // DirectExpenses goes to row 10, below CarriageInward, PowerAndFuel and
                // OthDirectExpenses in rows 7 to 9, not to row 6. This method never writes rows 0,
                // 6, 11 and 20 of this sheet.
                this.sprManuAc_Sheet1.Cells[10, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DirectExpenses));
                this.sprManuAc_Sheet1.Cells[7, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.CarriageInward));
                this.sprManuAc_Sheet1.Cells[8, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                this.sprManuAc_Sheet1.Cells[9, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                this.sprManuAc_Sheet1.Cells[12, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.IndirectWages));
                this.sprManuAc_Sheet1.Cells[13, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                this.sprManuAc_Sheet1.Cells[14, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                this.sprManuAc_Sheet1.Cells[15, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                this.sprManuAc_Sheet1.Cells[16, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                this.sprManuAc_Sheet1.Cells[17, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                this.sprManuAc_Sheet1.Cells[18, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                this.sprManuAc_Sheet1.Cells[19, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                // ClsngStck values come from ClosingStock, a sibling of OpeningInventory. Rows 21
                // to 23 follow row 19, and CostOfGoodsPrdcd closes the block at row 24.
                this.sprManuAc_Sheet1.Cells[21, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                this.sprManuAc_Sheet1.Cells[22, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                this.sprManuAc_Sheet1.Cells[23, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                this.sprManuAc_Sheet1.Cells[24, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.ManufacturingAccount.CostOfGoodsPrdcd));
            }
            // Everything in the trading sheet, including the two detail-table loops, runs only
            // when TradingAccount is present.
            if (ITR5.TradingAccount is object)
            {
                this.sprTrading_Sheet1.Cells[2, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.SaleOfGoods));
                this.sprTrading_Sheet1.Cells[3, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.SaleOfServices));
                // Each other-operating-revenue entry becomes one dtPL_TR_OOR row holding its name
                // in Col1 and its amount in Col2. An empty list adds no rows, and a null list is
                // skipped.
                if (ITR5.TradingAccount.OtherOperatingRevenueDtls is object)
                {
                    foreach (var OtherOperatingRevenue in ITR5.TradingAccount.OtherOperatingRevenueDtls)
                    {
                        DataRow newRow = this.dtPL_TR_OOR.NewRow();
                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        newRow["AY"] = TPITRMod1.strAY;
                        // The Description is the Tag of column 5 in row 4, the row that receives
                        // OperatingRevenueTotal just below. This links the detail rows to that
                        // grid line.
                        newRow["Description"] = this.sprTrading_Sheet1.Cells[4, 5].Tag;
                        newRow["Col1"] = OtherOperatingRevenue.OperatingRevenueName;
                        // The amount is stored as the JSON value itself, not passed through
                        // Conversion.Val as the cell values are.
                        newRow["Col2"] = OtherOperatingRevenue.OperatingRevenueAmt;
                        newRow["ITRType"] = "ITR-5";
                        this.dtPL_TR_OOR.Rows.Add(newRow);
                    }
                }
                // The total is written after the detail rows and taken from the JSON. It is not
                // summed from the entries added above, so the two can differ.
                this.sprTrading_Sheet1.Cells[4, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.OperatingRevenueTotal));
                this.sprTrading_Sheet1.Cells[5, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.SalesGrossReceiptsTotal));
                this.sprTrading_Sheet1.Cells[6, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.GrossRcptFromProfession));
                // Rows 8 to 16 are written only when this nested object exists. Row 7 is never
                // written.
                if (ITR5.TradingAccount.ExciseCustomsVAT is object)
                {
                    this.sprTrading_Sheet1.Cells[8, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
                    this.sprTrading_Sheet1.Cells[9, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.ServiceTax));
                    this.sprTrading_Sheet1.Cells[10, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
                    this.sprTrading_Sheet1.Cells[11, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[12, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[13, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[14, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[15, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
                    this.sprTrading_Sheet1.Cells[16, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                this.sprTrading_Sheet1.Cells[17, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.TotRevenueFrmOperations));
                this.sprTrading_Sheet1.Cells[18, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.ClsngStckOfFinishedStcks));
                // TardingAccTotCred is the property name as the JSON type defines it.
                this.sprTrading_Sheet1.Cells[19, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.TardingAccTotCred));
                this.sprTrading_Sheet1.Cells[20, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.OpngStckOfFinishedStcks));
                this.sprTrading_Sheet1.Cells[21, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.Purchases));
                // DirectExpenses lands in row 26, after CarriageInward in row 23, PowerAndFuel in
                // row 24 and the other-direct-expenses total in row 25. Row 22 is never written.
                this.sprTrading_Sheet1.Cells[26, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DirectExpenses));
                this.sprTrading_Sheet1.Cells[23, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.CarriageInward));
                this.sprTrading_Sheet1.Cells[24, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.PowerAndFuel));
                if (ITR5.TradingAccount.OtherDirectExpenses is object)
                {
                    // The loop variable shares the list property's name, OtherDirectExpenses, but
                    // refers to one entry at a time. Each entry becomes a dtPL_TR_ODE row with its
                    // nature in Col1 and its amount in Col2.
                    foreach (var OtherDirectExpenses in ITR5.TradingAccount.OtherDirectExpenses)
                    {
                        DataRow newRow = this.dtPL_TR_ODE.NewRow();
                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        newRow["AY"] = TPITRMod1.strAY;
                        // The Tag comes from row 25, the same row where DirectExpensesTotal is
                        // written after the loop.
                        newRow["Description"] = this.sprTrading_Sheet1.Cells[25, 5].Tag;
                        newRow["Col1"] = OtherDirectExpenses.NatureOfDirectExpense;
                        newRow["Col2"] = OtherDirectExpenses.Amount;
                        newRow["ITRType"] = "ITR-5";
                        this.dtPL_TR_ODE.Rows.Add(newRow);
                    }
                }
                this.sprTrading_Sheet1.Cells[25, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DirectExpensesTotal));
                // Both levels must be non-null. The && stops before reading ExciseCustomsVAT when
                // DutyTaxPay is null, and rows 28 to 39 are then left as they were.
                if (ITR5.TradingAccount.DutyTaxPay is object && ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT is object)
                {
                    // These duty rows mirror the earlier ExciseCustomsVAT rows 8 to 16, but they
                    // come from DutyTaxPay and add CustomDuty, CounterVailDuty and SplAddDuty
                    // ahead of them.
                    this.sprTrading_Sheet1.Cells[28, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
                    this.sprTrading_Sheet1.Cells[29, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
                    this.sprTrading_Sheet1.Cells[30, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
                    this.sprTrading_Sheet1.Cells[31, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
                    this.sprTrading_Sheet1.Cells[32, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
                    this.sprTrading_Sheet1.Cells[33, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
                    this.sprTrading_Sheet1.Cells[34, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[35, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[36, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[37, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    this.sprTrading_Sheet1.Cells[38, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
                    this.sprTrading_Sheet1.Cells[39, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                // GoodsCostPrdcdFrmMA is read from the trading JSON, not copied from the
                // manufacturing sheet's row 24 cell.
                this.sprTrading_Sheet1.Cells[40, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.GoodsCostPrdcdFrmMA));
                this.sprTrading_Sheet1.Cells[41, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.GrossProfitFrmBusProf));
                this.sprTrading_Sheet1.Cells[42, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.IntradayTradingTurnOver));
                this.sprTrading_Sheet1.Cells[43, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.TradingAccount.IntradayTradingIncome));
            }

            // Indices written as "n - 1" resolve to rows 0 and 2 to 11, so row 1 is never written.
            // The next statements switch to plain indices starting at 12.
            this.sprPLAccount_Sheet1.Cells[1 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
            this.sprPLAccount_Sheet1.Cells[3 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.RentInc));
            this.sprPLAccount_Sheet1.Cells[4 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Comissions));
            this.sprPLAccount_Sheet1.Cells[5 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.Dividends));
            this.sprPLAccount_Sheet1.Cells[6 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
            this.sprPLAccount_Sheet1.Cells[7 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
            this.sprPLAccount_Sheet1.Cells[8 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
            this.sprPLAccount_Sheet1.Cells[9 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
            this.sprPLAccount_Sheet1.Cells[10 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
            this.sprPLAccount_Sheet1.Cells[11 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
            this.sprPLAccount_Sheet1.Cells[12 - 1, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));
            // Other income details go to dtPL_AOI with the nature in Col1 and the amount in Col2.
            // This is the first list under PARTA_PL that is null-checked, although OthIncome
            // itself is not.
            if (ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls is object)
            {
                foreach (var OtherIncDtls in ITR5.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    DataRow newRow = this.dtPL_AOI.NewRow();
                    newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    newRow["AY"] = TPITRMod1.strAY;
                    // The Tag is read from row 12, the same row that MiscOthIncome fills right
                    // after the loop.
                    newRow["Description"] = this.sprPLAccount_Sheet1.Cells[12, 5].Tag;
                    newRow["Col1"] = OtherIncDtls.NatureOfIncome;
                    newRow["Col2"] = OtherIncDtls.Amount;
                    newRow["ITRType"] = "ITR-5";
                    this.dtPL_AOI.Rows.Add(newRow);
                }
            }
            this.sprPLAccount_Sheet1.Cells[12, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
            this.sprPLAccount_Sheet1.Cells[13, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
            // TotCreditsToPL is taken from the JSON as given. It is not computed from rows 0 to
            // 13.
            this.sprPLAccount_Sheet1.Cells[14, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.CreditsToPL.TotCreditsToPL));

            // The debit section starts at row 15 and runs through DebitPlAcnt and its nested
            // groups. None of these groups is null-checked.
            this.sprPLAccount_Sheet1.Cells[15, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));
            this.sprPLAccount_Sheet1.Cells[16, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
            this.sprPLAccount_Sheet1.Cells[17, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
            this.sprPLAccount_Sheet1.Cells[18, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));
            this.sprPLAccount_Sheet1.Cells[19, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
            this.sprPLAccount_Sheet1.Cells[20, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));
            // Employee compensation fills rows 22 to 34. Row 21 is not written.
            this.sprPLAccount_Sheet1.Cells[22, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
            this.sprPLAccount_Sheet1.Cells[23, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));
            this.sprPLAccount_Sheet1.Cells[24, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));
            this.sprPLAccount_Sheet1.Cells[25, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
            this.sprPLAccount_Sheet1.Cells[26, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
            this.sprPLAccount_Sheet1.Cells[27, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
            this.sprPLAccount_Sheet1.Cells[28, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
            this.sprPLAccount_Sheet1.Cells[29, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
            this.sprPLAccount_Sheet1.Cells[30, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
            this.sprPLAccount_Sheet1.Cells[31, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
            this.sprPLAccount_Sheet1.Cells[32, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));
            // The binary comparison accepts only an exact uppercase "Y" as "Yes". Values such as
            // "y", "N", empty or a null string all produce "No" in row 33.
            if (Operators.CompareString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
            {
                this.sprPLAccount_Sheet1.Cells[33, col].Text = "Yes";
            }
            else
            {
                this.sprPLAccount_Sheet1.Cells[33, col].Text = "No";
            }
            // AmtPaidToNonRes is written whatever the flag above says, so a "No" row can sit next
            // to a non-zero amount when the JSON carries one.
            this.sprPLAccount_Sheet1.Cells[34, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));
            // Insurance rows are 36 to 40, after row 35, which is not written.
            this.sprPLAccount_Sheet1.Cells[36, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
            this.sprPLAccount_Sheet1.Cells[37, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
            this.sprPLAccount_Sheet1.Cells[38, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
            this.sprPLAccount_Sheet1.Cells[39, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
            this.sprPLAccount_Sheet1.Cells[40, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));
            this.sprPLAccount_Sheet1.Cells[41, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
            this.sprPLAccount_Sheet1.Cells[42, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
            this.sprPLAccount_Sheet1.Cells[43, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
            this.sprPLAccount_Sheet1.Cells[44, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
            this.sprPLAccount_Sheet1.Cells[45, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
            this.sprPLAccount_Sheet1.Cells[46, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));
            // Commission, royalty and professional-consultancy groups each take three rows in the
            // order NonResOtherCompany, Others, Total. They occupy rows 48 to 50, 52 to 54 and 56
            // to 58, and rows 47, 51 and 55 are not written.
            this.sprPLAccount_Sheet1.Cells[48, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
            this.sprPLAccount_Sheet1.Cells[49, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
            this.sprPLAccount_Sheet1.Cells[50, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));
            this.sprPLAccount_Sheet1.Cells[52, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
            this.sprPLAccount_Sheet1.Cells[53, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
            this.sprPLAccount_Sheet1.Cells[54, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));
            this.sprPLAccount_Sheet1.Cells[56, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
            this.sprPLAccount_Sheet1.Cells[57, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
            this.sprPLAccount_Sheet1.Cells[58, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));
            this.sprPLAccount_Sheet1.Cells[59, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
            this.sprPLAccount_Sheet1.Cells[60, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
            this.sprPLAccount_Sheet1.Cells[61, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
            this.sprPLAccount_Sheet1.Cells[62, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
            this.sprPLAccount_Sheet1.Cells[63, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
            this.sprPLAccount_Sheet1.Cells[64, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
            this.sprPLAccount_Sheet1.Cells[65, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
            this.sprPLAccount_Sheet1.Cells[66, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
            this.sprPLAccount_Sheet1.Cells[67, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
            this.sprPLAccount_Sheet1.Cells[68, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
            this.sprPLAccount_Sheet1.Cells[69, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));
            // Rates and taxes fill rows 71 to 80. Unlike the trading-sheet groups, they include a
            // separate Cess field at row 74. RatesTaxesPays and its ExciseCustomsVAT are not
            // null-checked.
            this.sprPLAccount_Sheet1.Cells[71, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
            this.sprPLAccount_Sheet1.Cells[72, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
            this.sprPLAccount_Sheet1.Cells[73, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
            this.sprPLAccount_Sheet1.Cells[74, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
            this.sprPLAccount_Sheet1.Cells[75, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
            this.sprPLAccount_Sheet1.Cells[76, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
            this.sprPLAccount_Sheet1.Cells[77, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
            this.sprPLAccount_Sheet1.Cells[78, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            this.sprPLAccount_Sheet1.Cells[79, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
            this.sprPLAccount_Sheet1.Cells[80, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));
            this.sprPLAccount_Sheet1.Cells[81, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));
            this.sprPLAccount_Sheet1.Cells[82, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.SalRemuneration));
            if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls is object)
            {
                // Each other-expense entry becomes a dtPL_OthEx row with its nature in Col1 and
                // its amount in Col2. The Tag is read from row 83, the row that receives
                // OtherExpenses next.
                foreach (var OthrExpensesItem in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    DataRow newRow = this.dtPL_OthEx.NewRow();
                    newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    newRow["AY"] = TPITRMod1.strAY;
                    newRow["Description"] = this.sprPLAccount_Sheet1.Cells[83, 5].Tag;
                    newRow["Col1"] = OthrExpensesItem.ExpenseNature;
                    newRow["Col2"] = OthrExpensesItem.Amount;
                    newRow["ITRType"] = "ITR-5";
                    this.dtPL_OthEx.Rows.Add(newRow);
                }
            }
            // OtherExpenses is passed straight to Conversions.ToString without Conversion.Val. The
            // cell therefore shows the value's own string form instead of a Val-parsed number.
            this.sprPLAccount_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            // Rows 84 to 87 are written only when BadDebtDtls exists. Otherwise they keep their
            // earlier values, while rows 88 onward are always written.
            if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls is object)
            {
                if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls is object)
                {
                    // Bad debts with a PAN go to dtPL_BadD: the PAN in Col1, the amount in Col2
                    // and the Aadhaar in Col3.
                    foreach (var badDebtDet in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        DataRow newRow = this.dtPL_BadD.NewRow();
                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        newRow["AY"] = TPITRMod1.strAY;
                        newRow["Description"] = this.sprPLAccount_Sheet1.Cells[84, 5].Tag;
                        newRow["Col1"] = badDebtDet.PAN;
                        newRow["Col2"] = badDebtDet.Amount;
                        // The Aadhaar value passes through TPITRMod1.TrimSpaces before it is
                        // stored. The PAN and amount are stored as they come.
                        newRow["Col3"] = TPITRMod1.TrimSpaces(badDebtDet.Aadhaar);
                        newRow["ITRType"] = "ITR-5";
                        this.dtPL_BadD.Rows.Add(newRow);
                    }
                }
                // The total for bad debts with a PAN is written here without Conversion.Val and
                // regardless of whether the list above was null.
                this.sprPLAccount_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtlsTotal);
                if (ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl is object)
                {
                    // Bad debts without a PAN go to dtPL_OthBadD, which stores the name and
                    // address lines in Col1 to Col9 and the amount in Col10.
                    foreach (var otherPANNotAvlbldet in ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        DataRow newRow = this.dtPL_OthBadD.NewRow();
                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        newRow["AY"] = TPITRMod1.strAY;
                        newRow["Description"] = this.sprPLAccount_Sheet1.Cells[85, 5].Tag;
                        newRow["Col1"] = otherPANNotAvlbldet.Name;
                        newRow["Col2"] = otherPANNotAvlbldet.FlatDoorBlockNumber;
                        newRow["Col3"] = otherPANNotAvlbldet.PremisesBuildingName;
                        newRow["Col4"] = otherPANNotAvlbldet.RoadStreetPostOffice;
                        newRow["Col5"] = otherPANNotAvlbldet.AreaLocality;
                        newRow["Col6"] = otherPANNotAvlbldet.TownCityDistrict;
                        // State and country codes pass through TPITRMod1.DecodeState and
                        // GetCountryName before storage, so the table does not hold the raw codes.
                        newRow["Col7"] = TPITRMod1.DecodeState(otherPANNotAvlbldet.StateCode);
                        newRow["Col8"] = TPITRMod1.GetCountryName(otherPANNotAvlbldet.CountryCode);
                        newRow["Col9"] = otherPANNotAvlbldet.PinCode;
                        // When the PIN code is missing or reads as 0 under Val, Col9 is replaced
                        // with the ZipCode. For example, a PinCode of "0" with a ZipCode of
                        // "10115" stores "10115".
                        if (Conversion.Val((object)otherPANNotAvlbldet.PinCode) == 0.0)
                        {
                            newRow["Col9"] = otherPANNotAvlbldet.ZipCode;
                        }
                        newRow["Col10"] = otherPANNotAvlbldet.Amount;
                        // Row 85 has no total of its own in the JSON. Each entry adds its amount
                        // to the value already in the cell. If the cell held 1000 and the entries
                        // are 5000 and 2500, the cell ends at 8500.
                        this.sprPLAccount_Sheet1.Cells[85, col].Text = Conversions.ToString(Conversion.Val(this.sprPLAccount_Sheet1.Cells[85, col].Value) + Conversion.Val((object)otherPANNotAvlbldet.Amount));
                        newRow["ITRType"] = "ITR-5";
                        this.dtPL_OthBadD.Rows.Add(newRow);
                    }
                }
                // These two statements use the (object) cast on the argument to Val rather than on
                // its result. They produce the same text as the other rows.
                this.sprPLAccount_Sheet1.Cells[86, col].Text = Conversions.ToString(Conversion.Val((object)ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh));
                this.sprPLAccount_Sheet1.Cells[87, col].Text = Conversions.ToString(Conversion.Val((object)ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt));
            }
            // The provision rows from 88 onward sit outside the BadDebtDtls check and are always
            // written.
            this.sprPLAccount_Sheet1.Cells[88, col].Text = Conversions.ToString(Conversion.Val((object)ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt));
            this.sprPLAccount_Sheet1.Cells[89, col].Text = Conversions.ToString(Conversion.Val((object)ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr));
            this.sprPLAccount_Sheet1.Cells[90, col].Text = Conversions.ToString(Conversion.Val((object)ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA));
            // Interest expenditure uses rows 93 and 94, then 96 to 98. Rows 91, 92 and 95 are
            // never written.
            this.sprPLAccount_Sheet1.Cells[93, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany));
            this.sprPLAccount_Sheet1.Cells[94, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others));
            this.sprPLAccount_Sheet1.Cells[96, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResPartners));
            this.sprPLAccount_Sheet1.Cells[97, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.ResOthers));
            this.sprPLAccount_Sheet1.Cells[98, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr));
            this.sprPLAccount_Sheet1.Cells[99, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort));
            this.sprPLAccount_Sheet1.Cells[100, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT));
            // Tax provisions and appropriations fill rows 101 to 107 from TaxProvAppr, which is
            // not null-checked.
            this.sprPLAccount_Sheet1.Cells[101, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax));
            this.sprPLAccount_Sheet1.Cells[102, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax));
            this.sprPLAccount_Sheet1.Cells[103, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax));
            this.sprPLAccount_Sheet1.Cells[104, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr));
            this.sprPLAccount_Sheet1.Cells[105, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr));
            this.sprPLAccount_Sheet1.Cells[106, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves));
            this.sprPLAccount_Sheet1.Cells[107, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));

            // index is shared by the 44AD, 44ADA and 44AE blocks. Each block resets it from
            // NonEmptyRowCount, so each list starts at the next free row after what earlier blocks
            // wrote.
            int index = 0;
            if (ITR5.PARTA_PL.NatOfBus44AD is object)
            {
                // The checked cast to short throws OverflowException if NonEmptyRowCount exceeds
                // 32767. The value is then used as the first row index to write.
                index = checked((short)this.sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (index < 0)
                    index = 0;
                // Adds one spare row when the next free row is at or past the last existing row.
                // For example, with NonEmptyRowCount 3 and RowCount 4, RowCount becomes 5.
                if (index >= this.sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    var sheetView1 = this.sprBusinessActivity_Sheet1;
                    sheetView1.RowCount = checked(sheetView1.RowCount + 1);
                }
                foreach (var itr5NatOfBus44AD in ITR5.PARTA_PL.NatOfBus44AD)
                {
                    // Grows the sheet one row at a time so every entry has a row. Continuing the
                    // example, the third entry has index 5, which equals RowCount 5, so RowCount
                    // becomes 6.
                    if (index >= this.sprBusinessActivity_Sheet1.RowCount)
                        this.sprBusinessActivity_Sheet1.RowCount = index + 1;
                    this.sprBusinessActivity_Sheet1.Cells[index, 0].Text = itr5NatOfBus44AD.CodeAD;
                    this.sprBusinessActivity_Sheet1.Cells[index, 1].Text = itr5NatOfBus44AD.NameOfBusiness;
                    this.sprBusinessActivity_Sheet1.Cells[index, 2].Text = itr5NatOfBus44AD.Description;
                    // Column 3 records which section the entry came from, so entries from all
                    // three lists can share one sheet and still be told apart.
                    this.sprBusinessActivity_Sheet1.Cells[index, 3].Text = "44AD";
                    index++;
                }
            }
            // These presumptive-income cells take the raw JSON values through Value, not through
            // Val and Text, so any number formatting is left to the cell. The rows are filled out
            // of order: 112, then 109 to 111, 116, 114 and 115. Row 113 is not written.
            this.sprPLAccount_Sheet1.Cells[112, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverOrReceipt;
            this.sprPLAccount_Sheet1.Cells[109, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverBank;
            this.sprPLAccount_Sheet1.Cells[110, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.GrsTotalTrnOverInCash;
            this.sprPLAccount_Sheet1.Cells[111, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.GrsTrnOverAnyOthMode;
            this.sprPLAccount_Sheet1.Cells[116, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.TotPersumptiveInc44AD;
            this.sprPLAccount_Sheet1.Cells[114, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD6Per;
            this.sprPLAccount_Sheet1.Cells[115, 6].Value = (object)ITR5.PARTA_PL.PersumptiveInc44AD.PersumptiveInc44AD8Per;
            // This block works like the 44AD block. It recounts the filled rows first, so 44ADA
            // entries follow any 44AD entries just added.
            if (ITR5.PARTA_PL.NatOfBus44ADA is object)
            {
                index = checked((short)this.sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (index < 0)
                    index = 0;
                if (index >= this.sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    var sheetView1_1 = this.sprBusinessActivity_Sheet1;
                    sheetView1_1.RowCount = checked(sheetView1_1.RowCount + 1);
                }
                foreach (var itr5nObj in ITR5.PARTA_PL.NatOfBus44ADA)
                {
                    if (index >= this.sprBusinessActivity_Sheet1.RowCount)
                        this.sprBusinessActivity_Sheet1.RowCount = index + 1;
                    this.sprBusinessActivity_Sheet1.Cells[index, 0].Text = itr5nObj.CodeADA;
                    this.sprBusinessActivity_Sheet1.Cells[index, 1].Text = itr5nObj.NameOfBusiness;
                    this.sprBusinessActivity_Sheet1.Cells[index, 2].Text = itr5nObj.Description;
                    this.sprBusinessActivity_Sheet1.Cells[index, 3].Text = "44ADA";
                    index++;
                }
            }
            // The 44ADA amounts fill rows 118 to 122 through Val and Text, unlike the 44AD cells
            // above. Row 117 is not written.
            this.sprPLAccount_Sheet1.Cells[118, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverBank44ADA));
            this.sprPLAccount_Sheet1.Cells[119, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTotalTrnOverInCash44ADA));
            this.sprPLAccount_Sheet1.Cells[120, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsTrnOverAnyOthMode44ADA));
            this.sprPLAccount_Sheet1.Cells[121, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.GrsReceipt));
            this.sprPLAccount_Sheet1.Cells[122, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.PersumptiveInc44ADA.TotPersumptiveInc44ADA));
            // This block works like the two above. Its entries are tagged "44AE" and follow
            // whatever the 44AD and 44ADA blocks placed.
            if (ITR5.PARTA_PL.NatOfBus44AE is object)
            {
                index = checked((short)this.sprBusinessActivity_Sheet1.NonEmptyRowCount);
                if (index < 0)
                    index = 0;
                if (index >= this.sprBusinessActivity_Sheet1.RowCount - 1)
                {
                    var sheetView1_2 = this.sprBusinessActivity_Sheet1;
                    sheetView1_2.RowCount = checked(sheetView1_2.RowCount + 1);
                }
                foreach (var itr5ObjAccBus in ITR5.PARTA_PL.NatOfBus44AE)
                {
                    if (index >= this.sprBusinessActivity_Sheet1.RowCount)
                        this.sprBusinessActivity_Sheet1.RowCount = index + 1;
                    this.sprBusinessActivity_Sheet1.Cells[index, 0].Text = itr5ObjAccBus.CodeAE;
                    this.sprBusinessActivity_Sheet1.Cells[index, 1].Text = itr5ObjAccBus.NameOfBusiness;
                    this.sprBusinessActivity_Sheet1.Cells[index, 2].Text = itr5ObjAccBus.Description;
                    this.sprBusinessActivity_Sheet1.Cells[index, 3].Text = "44AE";
                    index++;
                }
            }
            if (ITR5.PARTA_PL.GoodsDtlsUs44AE is object)
            {
                // Each goods-carriage entry becomes a dtPL_44AE row with five columns. The Tag
                // comes from row 123, the row used for the 44AE total.
                foreach (var GoodsdtlItem in ITR5.PARTA_PL.GoodsDtlsUs44AE)
                {
                    DataRow newRow = this.dtPL_44AE.NewRow();
                    newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    newRow["AY"] = TPITRMod1.strAY;
                    newRow["Description"] = this.sprPLAccount_Sheet1.Cells[123, 5].Tag;
                    newRow["Col1"] = GoodsdtlItem.RegNumberGoodsCarriage;
                    newRow["Col2"] = GoodsdtlItem.OwnedLeasedHiredFlag;
                    newRow["Col3"] = GoodsdtlItem.TonnageCapacity;
                    newRow["Col4"] = GoodsdtlItem.HoldingPeriod;
                    newRow["Col5"] = GoodsdtlItem.PresumptiveIncome;
                    newRow["ITRType"] = "ITR-5";
                    this.dtPL_44AE.Rows.Add(newRow);
                }
                // This value in row 123 does not last: the unconditional statement after this
                // block writes the same cell again.
                this.sprPLAccount_Sheet1.Cells[123, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44EGoods));
            }

            // Runs whether or not GoodsDtlsUs44AE exists. Cell [123, col] therefore always ends
            // holding TotalPrsumptvIncUs44E.
            this.sprPLAccount_Sheet1.Cells[123, col].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.TotalPrsumptvIncUs44E));
            // This figure goes to a text box, not to a sheet cell. It still passes through Val, so
            // non-numeric input shows as "0".
            this.txtSalRemrtnToPartnerFirm.Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.SalRemrtnToPartnerFirm));
            // The no-books-of-account figures fill rows 125 to 130 for business and rows 132 to
            // 137 for profession. The total goes to row 138. Rows 131 and 139 are not written, and
            // NoBooksOfAccPL is not null-checked.
            this.sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceipt));
            this.sprPLAccount_Sheet1.Cells[126, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankMode));
            this.sprPLAccount_Sheet1.Cells[127, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherMode));
            this.sprPLAccount_Sheet1.Cells[128, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfit));
            this.sprPLAccount_Sheet1.Cells[129, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.Expenses));
            this.sprPLAccount_Sheet1.Cells[130, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfit));
            this.sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossReceiptPrf));
            this.sprPLAccount_Sheet1.Cells[133, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptAccPayeeOrBankModePrf));
            this.sprPLAccount_Sheet1.Cells[134, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrsRcptOtherModePrf));
            this.sprPLAccount_Sheet1.Cells[135, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.GrossProfitPrf));
            this.sprPLAccount_Sheet1.Cells[136, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.ExpensesPrf));
            this.sprPLAccount_Sheet1.Cells[137, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.NetProfitPrf));
            this.sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NoBooksOfAccPL.TotBusinessProfession));
            // The last four rows, 140 to 143, come directly from PARTA_PL. They are written on
            // every call, as long as the steps above did not throw.
            this.sprPLAccount_Sheet1.Cells[140, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.TurnverFrmSpecActivity));
            this.sprPLAccount_Sheet1.Cells[141, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.GrossProfit));
            this.sprPLAccount_Sheet1.Cells[142, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.Expenditure));
            this.sprPLAccount_Sheet1.Cells[143, 6].Text = Conversions.ToString((object)Conversion.Val(ITR5.PARTA_PL.NetIncomeFrmSpecActivity));
        }
    }
}
