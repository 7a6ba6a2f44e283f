/*
 * Copies the Part A profit-and-loss figures of a parsed ITR-6 JSON object into the form's
 * manufacturing, trading, P&L and business-activity spreadsheet sheets. Repeating detail lists are
 * turned into rows of form-level DataTables. Single amounts go into column x of fixed sheet rows,
 * mostly after Conversion.Val has turned the JSON text into a number. Each detail row is stamped
 * with TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and takes its Description from the column-5
 * Tag of the sheet row that holds the matching total. The sheets, their Tags, the DataTables with
 * their named columns and the TPITRMod1 values must all be in place before this runs.
 */
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Fills the form from one ITR-6 object in a single pass, section by section, in sheet
        /// order. The manufacturing and trading sections are skipped when absent, but PARTA_PL and
        /// most of its nested credit and debit objects are read without null checks, so a JSON
        /// missing any of them stops the import with a NullReferenceException partway through.
        /// Sheet cells already written and table rows already added by then remain.
        /// </summary>
        private void ImportPartA_PL(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Column index 6 receives every imported amount on the three accounting sheets; column
            // 5 carries the row labels whose Tag values are copied into detail rows as their
            // Description.
            short x = 6;

            // Manufacturing Account
            if (!ReferenceEquals(ITR6.ManufacturingAccount, null))
            {
                // Once ManufacturingAccount exists, OpeningInventory and ClosingStock are read
                // without checks, so both must be present. Conversion.Val reads the leading number
                // of the text and yields 0 when there is none; "1250.50" becomes 1250.5 and ""
                // becomes 0, then Conversions.ToString writes the number back as cell text.
                sprManuAc_Sheet1.Cells[1, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckRawMat));
                sprManuAc_Sheet1.Cells[2, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngStckWrkinPrgrs));
                sprManuAc_Sheet1.Cells[3, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OpngInvntryTotal));
                sprManuAc_Sheet1.Cells[4, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.Purchases));
                sprManuAc_Sheet1.Cells[5, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectWages));
                sprManuAc_Sheet1.Cells[10, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DirectExpenses));
                sprManuAc_Sheet1.Cells[7, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.CarriageInward));
                sprManuAc_Sheet1.Cells[8, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.PowerAndFuel));
                sprManuAc_Sheet1.Cells[9, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.OthDirectExpenses));
                sprManuAc_Sheet1.Cells[12, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.IndirectWages));
                sprManuAc_Sheet1.Cells[13, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryRentAndRates));
                sprManuAc_Sheet1.Cells[14, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryInsurance));
                sprManuAc_Sheet1.Cells[15, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryFuelAndPower));
                sprManuAc_Sheet1.Cells[16, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.FactoryGeneralExpenses));
                sprManuAc_Sheet1.Cells[17, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.DeprctnOfFactoryMachinery));
                sprManuAc_Sheet1.Cells[18, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalFactoryOverheads));
                sprManuAc_Sheet1.Cells[19, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.OpeningInventory.TotalDebtsManfctrngAcc));
                // Closing-stock figures fill rows 21 to 23 and cost of goods produced fills row
                // 24, which is the value the trading sheet shows again at row 40.
                sprManuAc_Sheet1.Cells[21, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckRawMaterial));
                sprManuAc_Sheet1.Cells[22, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckWrkInPrgrs));
                sprManuAc_Sheet1.Cells[23, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.ClosingStock.ClsngStckTotal));
                sprManuAc_Sheet1.Cells[24, x].Text = Conversions.ToString(Conversion.Val(ITR6.ManufacturingAccount.CostOfGoodsPrdcd));
            }

            // Trading Account
            if (!ReferenceEquals(ITR6.TradingAccount, null))
            {
                // Revenue lines of the trading account start at row 2. Rows 2 and 3 hold the two
                // sale figures, and row 4 holds the other-operating-revenue total written after
                // its detail rows.
                sprTrading_Sheet1.Cells[2, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfGoods));
                sprTrading_Sheet1.Cells[3, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SaleOfServices));
                // Each other-operating-revenue entry becomes one row in dtPL_TR_OOR. A null list
                // adds nothing. An empty list also adds nothing and leaves the total at row 4 as
                // the only trace of this section.
                if (!ReferenceEquals(ITR6.TradingAccount.OtherOperatingRevenueDtls, null))
                {
                    var listOtherOperatingRevenue = ITR6.TradingAccount.OtherOperatingRevenueDtls;
                    foreach (var objOther in listOtherOperatingRevenue)
                    {
                        // NewRow only builds a row with the table's schema; the row becomes part
                        // of dtPL_TR_OOR when Rows.Add runs at the end of the loop body. Rows are
                        // only appended here and the table is not cleared first, so rows already
                        // in it are kept.
                        DataRow dr = dtPL_TR_OOR.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // The Tag on the label cell of row 4 links these detail rows to the sheet
                        // line they break down; whatever object the Tag holds is stored unchanged.
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
                        dr["Col1"] = objOther.OperatingRevenueName;
                        dr["Col2"] = objOther.OperatingRevenueAmt;
                        // The form type is stored as a literal so rows of different return types
                        // can share one table and still be told apart.
                        dr["ITRType"] = "ITR-6";
                        dtPL_TR_OOR.Rows.Add(dr);
                    }
                }
                // The total comes from the JSON's own OperatingRevenueTotal field and is not
                // recomputed from the detail rows just added, so the two can differ if the file is
                // inconsistent.
                sprTrading_Sheet1.Cells[4, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OperatingRevenueTotal));
                sprTrading_Sheet1.Cells[5, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.SalesGrossReceiptsTotal));
                sprTrading_Sheet1.Cells[6, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossRcptFromProfession));
                // The excise, customs and GST block is optional; when it is null, rows 8 to 16
                // keep whatever they held before the call.
                if (!ReferenceEquals(ITR6.TradingAccount.ExciseCustomsVAT, null))
                {
                    sprTrading_Sheet1.Cells[8, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[9, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[10, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[11, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[12, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[13, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[14, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[15, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[16, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                sprTrading_Sheet1.Cells[17, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotRevenueFrmOperations));
                sprTrading_Sheet1.Cells[18, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.ClsngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[19, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TardingAccTotCred));
                sprTrading_Sheet1.Cells[20, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.OpngStckOfFinishedStcks));
                sprTrading_Sheet1.Cells[21, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.Purchases));
                sprTrading_Sheet1.Cells[26, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DirectExpenses));
                sprTrading_Sheet1.Cells[23, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.CarriageInward));
                sprTrading_Sheet1.Cells[24, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.PowerAndFuel));
                // Other direct expense entries go to dtPL_TR_ODE under the label Tag of row 25,
                // the same row that then receives TotOthDirectExpenses from the JSON.
                if (!ReferenceEquals(ITR6.TradingAccount.OtherDirectExpenses, null))
                {
                    var listOtherDirectExpenses = ITR6.TradingAccount.OtherDirectExpenses;
                    foreach (var objOtherDE in listOtherDirectExpenses)
                    {
                        DataRow dr = dtPL_TR_ODE.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
                        dr["Col1"] = objOtherDE.NatureOfDirectExpense;
                        dr["Col2"] = objOtherDE.Amount;
                        dr["ITRType"] = "ITR-5";
                        dtPL_TR_ODE.Rows.Add(dr);
                    }
                }
                sprTrading_Sheet1.Cells[25, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.TotOthDirectExpenses));
                // The duties-paid block fills rows 28 to 39. Only DutyTaxPay itself is checked;
                // its ExciseCustomsVAT child is dereferenced directly, so it must exist whenever
                // DutyTaxPay does.
                if (!ReferenceEquals(ITR6.TradingAccount.DutyTaxPay, null))
                {
                    sprTrading_Sheet1.Cells[28, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CustomDuty));
                    sprTrading_Sheet1.Cells[29, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty));
                    sprTrading_Sheet1.Cells[30, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.SplAddDuty));
                    sprTrading_Sheet1.Cells[31, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty));
                    sprTrading_Sheet1.Cells[32, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.ServiceTax));
                    sprTrading_Sheet1.Cells[33, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax));
                    sprTrading_Sheet1.Cells[34, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax));
                    sprTrading_Sheet1.Cells[35, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax));
                    sprTrading_Sheet1.Cells[36, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax));
                    sprTrading_Sheet1.Cells[37, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                    sprTrading_Sheet1.Cells[38, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess));
                    sprTrading_Sheet1.Cells[39, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT));
                }
                // The closing rows of the trading sheet: cost of goods from the manufacturing
                // account, gross profit, and the intraday trading turnover and income pair.
                sprTrading_Sheet1.Cells[40, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GoodsCostPrdcdFrmMA));
                sprTrading_Sheet1.Cells[41, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.GrossProfitFrmBusProf));
                sprTrading_Sheet1.Cells[42, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingTurnOver));
                sprTrading_Sheet1.Cells[43, x].Text = Conversions.ToString(Conversion.Val(ITR6.TradingAccount.IntradayTradingIncome));
            }

            // PL Account Credits
            sprPLAccount_Sheet1.Cells[0, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.GrossProfitTrnsfFrmTrdAcc));
            // From here PARTA_PL, CreditsToPL and OthIncome are assumed present. Row 0, written
            // just above, holds the gross profit brought over from the trading account, and the
            // other-income lines run from row 2 to row 13.
            sprPLAccount_Sheet1.Cells[2, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.RentInc));
            sprPLAccount_Sheet1.Cells[3, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Comissions));
            sprPLAccount_Sheet1.Cells[4, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.Dividends));
            sprPLAccount_Sheet1.Cells[5, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.InterestInc));
            sprPLAccount_Sheet1.Cells[6, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset));
            sprPLAccount_Sheet1.Cells[7, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnInvChrSTT));
            sprPLAccount_Sheet1.Cells[8, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnOthInv));
            sprPLAccount_Sheet1.Cells[9, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCurrFluct));
            sprPLAccount_Sheet1.Cells[10, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst));
            sprPLAccount_Sheet1.Cells[11, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.ProfitOnAgriIncome));
            // Itemised other income goes to dtPL_AOI. The Description comes from the Tag of row
            // 12, the row that then shows MiscOthIncome.
            if (!ReferenceEquals(ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls, null))
            {
                var listOtherInc = ITR6.PARTA_PL.CreditsToPL.OthIncome.OtherIncDtls;
                foreach (var objOther in listOtherInc)
                {
                    DataRow dr = dtPL_AOI.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
                    dr["Col1"] = objOther.NatureOfIncome;
                    dr["Col2"] = objOther.Amount;
                    dr["ITRType"] = "ITR-5";
                    dtPL_AOI.Rows.Add(dr);
                }
            }
            sprPLAccount_Sheet1.Cells[12, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.MiscOthIncome));
            sprPLAccount_Sheet1.Cells[13, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.OthIncome.TotOthIncome));
            // Row 14 takes TotCreditsToPL straight from the JSON and is not a sum of rows 0 to 13
            // worked out here.
            sprPLAccount_Sheet1.Cells[14, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.CreditsToPL.TotCreditsToPL));

            // PL Account Debits
            sprPLAccount_Sheet1.Cells[15, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Freight));
            // Debits start at row 15 under DebitsToPL.DebitPlAcnt, which is read without a null
            // check. EmployeeComp, Insurances, the commission, royalty and professional detail
            // blocks, and RatesTaxesPays.ExciseCustomsVAT are also dereferenced directly below, so
            // all must exist.
            sprPLAccount_Sheet1.Cells[16, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConsumptionOfStores));
            sprPLAccount_Sheet1.Cells[17, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PowerFuel));
            sprPLAccount_Sheet1.Cells[18, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RentExpdr));
            sprPLAccount_Sheet1.Cells[19, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairsBldg));
            sprPLAccount_Sheet1.Cells[20, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RepairMach));
            // Employee compensation items fill rows 22 to 32. Row 32 is the JSON total and not a
            // sum of the items.
            sprPLAccount_Sheet1.Cells[22, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages));
            sprPLAccount_Sheet1.Cells[23, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus));
            sprPLAccount_Sheet1.Cells[24, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb));
            sprPLAccount_Sheet1.Cells[25, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash));
            sprPLAccount_Sheet1.Cells[26, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft));
            sprPLAccount_Sheet1.Cells[27, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund));
            sprPLAccount_Sheet1.Cells[28, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF));
            sprPLAccount_Sheet1.Cells[29, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund));
            sprPLAccount_Sheet1.Cells[30, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund));
            sprPLAccount_Sheet1.Cells[31, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr));
            sprPLAccount_Sheet1.Cells[32, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp));
            // CompareString with false does a binary, case-sensitive match, so only an exact "Y"
            // or "N" is mapped to Yes or No. Any other value, "y" included, leaves row 33 with the
            // text it already had.
            if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
                sprPLAccount_Sheet1.Cells[33, x].Text = "Yes";
            else if (Operators.CompareString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", false) == 0)
                sprPLAccount_Sheet1.Cells[33, x].Text = "No";
            // The amount paid to non-residents is written whatever the flag is, so row 34 can hold
            // a figure even when row 33 says No.
            sprPLAccount_Sheet1.Cells[34, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes));
            // Insurance items fill rows 36 to 39, with their JSON total at row 40.
            sprPLAccount_Sheet1.Cells[36, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.MedInsur));
            sprPLAccount_Sheet1.Cells[37, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur));
            sprPLAccount_Sheet1.Cells[38, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur));
            sprPLAccount_Sheet1.Cells[39, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.OthInsur));
            sprPLAccount_Sheet1.Cells[40, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances));
            sprPLAccount_Sheet1.Cells[41, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.StaffWelfareExp));
            sprPLAccount_Sheet1.Cells[42, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Entertainment));
            sprPLAccount_Sheet1.Cells[43, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Hospitality));
            sprPLAccount_Sheet1.Cells[44, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Conference));
            sprPLAccount_Sheet1.Cells[45, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.SalePromoExp));
            sprPLAccount_Sheet1.Cells[46, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Advertisement));
            // Commission, royalty and professional-fee blocks share one layout of non-resident
            // amount, others and total. They fill rows 48 to 50, 52 to 54 and 56 to 58, each group
            // sitting under a row left unwritten here.
            sprPLAccount_Sheet1.Cells[48, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[49, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others));
            sprPLAccount_Sheet1.Cells[50, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total));
            sprPLAccount_Sheet1.Cells[52, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[53, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others));
            sprPLAccount_Sheet1.Cells[54, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total));
            sprPLAccount_Sheet1.Cells[56, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany));
            sprPLAccount_Sheet1.Cells[57, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others));
            sprPLAccount_Sheet1.Cells[58, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total));
            sprPLAccount_Sheet1.Cells[59, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.HotelBoardLodge));
            sprPLAccount_Sheet1.Cells[60, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TravelExp));
            sprPLAccount_Sheet1.Cells[61, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ForeignTravelExp));
            sprPLAccount_Sheet1.Cells[62, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ConveyanceExp));
            sprPLAccount_Sheet1.Cells[63, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.TelephoneExp));
            sprPLAccount_Sheet1.Cells[64, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.GuestHouseExp));
            sprPLAccount_Sheet1.Cells[65, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ClubExp));
            sprPLAccount_Sheet1.Cells[66, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.FestivalCelebExp));
            sprPLAccount_Sheet1.Cells[67, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Scholarship));
            sprPLAccount_Sheet1.Cells[68, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Gift));
            sprPLAccount_Sheet1.Cells[69, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.Donation));
            // Rates and taxes paid fill rows 71 to 80, ending with the block's own
            // TotExciseCustomsVAT. This set also includes a Cess line that the trading sheet's tax
            // blocks do not have.
            sprPLAccount_Sheet1.Cells[71, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty));
            sprPLAccount_Sheet1.Cells[72, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax));
            sprPLAccount_Sheet1.Cells[73, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax));
            sprPLAccount_Sheet1.Cells[74, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess));
            sprPLAccount_Sheet1.Cells[75, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax));
            sprPLAccount_Sheet1.Cells[76, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax));
            sprPLAccount_Sheet1.Cells[77, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax));
            sprPLAccount_Sheet1.Cells[78, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            sprPLAccount_Sheet1.Cells[79, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess));
            sprPLAccount_Sheet1.Cells[80, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT));
            sprPLAccount_Sheet1.Cells[81, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.AuditFee));
            // Itemised other expenses go to dtPL_OthEx with the Tag of row 82, the row that then
            // shows the OtherExpenses amount.
            if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls, null))
            {
                var listOtherExpns = ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpensesDtls;
                foreach (var objOtherEx in listOtherExpns)
                {
                    DataRow dr = dtPL_OthEx.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                    dr["Col1"] = objOtherEx.ExpenseNature;
                    dr["Col2"] = objOtherEx.Amount;
                    dr["ITRType"] = "ITR-6";
                    dtPL_OthEx.Rows.Add(dr);
                }
            }
            // Unlike the rows above, this and later debit rows pass the field straight to
            // Conversions.ToString without Val. No numeric parsing happens, so the cell shows the
            // field's own string form.
            sprPLAccount_Sheet1.Cells[82, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OtherExpenses);
            // The bad-debt total cell is set to 0 before the optional block below. The cell
            // therefore reads 0 even when the JSON has no BadDebtDtls, and a repeated import
            // starts its sum afresh instead of adding to the old one.
            sprPLAccount_Sheet1.Cells[83, 6].Value = 0;
            // Bad debts come in three parts: amounts listed by PAN, parties without a PAN with
            // full address, and a lump sum under OthersAmtLt1Lakh. Rows 83 to 85 hold these, and
            // row 86 holds the overall BadDebt figure.
            if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls, null))
            {
                if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls, null))
                {
                    var listBadDebt = ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls;
                    foreach (var objBad in listBadDebt)
                    {
                        DataRow dr = dtPL_BadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
                        dr["Col1"] = objBad.PAN;
                        dr["Col2"] = objBad.Amount;
                        // The running total is rebuilt from the cell itself. The cell's value is
                        // read back, Val turns it into a number, and the amount is added. For
                        // amounts 1000 and 2500 the cell goes 0, then 1000, then 3500. The sum
                        // ends in the cell while each amount also goes into its own table row.
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 6].Value)) + Conversion.Val(objBad.Amount);
                        dr["ITRType"] = "ITR-6";
                        dtPL_BadD.Rows.Add(dr);
                    }
                }
                // Row 84 is zeroed only when BadDebtDtls exists, so it can gather the amounts of
                // the no-PAN entries below.
                sprPLAccount_Sheet1.Cells[84, x].Text = Conversions.ToString(0);
                // Each entry without a PAN becomes one dtPL_OthBadD row with name, address parts
                // and amount in Col1 to Col10, matching the wider schema that table needs.
                if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl, null))
                {
                    var listBadDebtOth = ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl;
                    foreach (var objOthBad in listBadDebtOth)
                    {
                        DataRow dr = dtPL_OthBadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
                        dr["Col1"] = objOthBad.Name;
                        dr["Col2"] = objOthBad.FlatDoorBlockNumber;
                        dr["Col3"] = objOthBad.PremisesBuildingName;
                        dr["Col4"] = objOthBad.RoadStreetPostOffice;
                        dr["Col5"] = objOthBad.AreaLocality;
                        dr["Col6"] = objOthBad.TownCityDistrict;
                        // State and country are passed through TPITRMod1.DecodeState and
                        // GetCountryName before storage, not stored as the raw codes from the
                        // JSON.
                        dr["Col7"] = TPITRMod1.DecodeState(objOthBad.StateCode);
                        dr["Col8"] = TPITRMod1.GetCountryName(objOthBad.CountryCode);
                        dr["Col9"] = objOthBad.PinCode;
                        // Col9 falls back to ZipCode whenever PinCode has no leading number above
                        // zero. A PinCode of "" or "0" gives 0.0 and swaps in the zip code, while
                        // "400001" is kept.
                        if (Conversion.Val(objOthBad.PinCode) == 0.0)
                            dr["Col9"] = objOthBad.ZipCode;
                        dr["Col10"] = objOthBad.Amount;
                        // Each amount is added to the number read back from row 84's cell and
                        // written again as text, so the cell carries the running sum of these
                        // entries on top of the 0 set above.
                        sprPLAccount_Sheet1.Cells[84, x].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, x].Value)) + Conversion.Val(objOthBad.Amount));
                        dr["ITRType"] = "ITR-6";
                        dtPL_OthBadD.Rows.Add(dr);
                    }
                }
                // The lump-sum and overall bad-debt figures stay inside the BadDebtDtls check, so
                // rows 85 and 86 are left as they were when the block is absent.
                sprPLAccount_Sheet1.Cells[85, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprPLAccount_Sheet1.Cells[86, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }
            // Provisions and PBIDTA sit outside the bad-debt block and are written on every
            // import.
            sprPLAccount_Sheet1.Cells[87, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprPLAccount_Sheet1.Cells[88, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprPLAccount_Sheet1.Cells[89, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBIDTA);
            // Interest expenditure is optional. When its block is missing, rows 91 to 93 are left
            // untouched instead of being cleared.
            if (!ReferenceEquals(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls, null))
            {
                sprPLAccount_Sheet1.Cells[91, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
                sprPLAccount_Sheet1.Cells[92, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
                sprPLAccount_Sheet1.Cells[93, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            }
            // Depreciation and profit before tax close the expense section. Both are taken as
            // given, not derived from the rows above.
            sprPLAccount_Sheet1.Cells[94, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprPLAccount_Sheet1.Cells[95, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.DebitPlAcnt.PBT);
            // TaxProvAppr is read without a check and must exist. Rows 96 to 100 run from tax
            // provisions down to the amount available for appropriation.
            sprPLAccount_Sheet1.Cells[96, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprPLAccount_Sheet1.Cells[97, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprPLAccount_Sheet1.Cells[98, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprPLAccount_Sheet1.Cells[99, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprPLAccount_Sheet1.Cells[100, x].Text = Conversions.ToString(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.AmtAvlAppr);

            // Apropriations
            sprPLAccount_Sheet1.Cells[102, x].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            // The appropriation rows 102 to 107 are set through Value as doubles, not as text, so
            // these cells receive numbers directly. Row 102 just above is set the same way.
            sprPLAccount_Sheet1.Cells[103, x].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprPLAccount_Sheet1.Cells[104, x].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprPLAccount_Sheet1.Cells[105, x].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprPLAccount_Sheet1.Cells[106, x].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprPLAccount_Sheet1.Cells[107, x].Value = Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            // The partner-account transfer at row 108 goes back to the Text and Val pattern used
            // elsewhere.
            sprPLAccount_Sheet1.Cells[108, x].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_PL.DebitsToPL.TaxProvAppr.PartnerAccBalTrf));
            // Each goods-carriage business entry is appended to the business-activity sheet,
            // marked "44AE" in column 4.
            if (!ReferenceEquals(ITR6.PARTA_PL.NatOfBus44AE, null))
            {
                var listNat44AE = ITR6.PARTA_PL.NatOfBus44AE;
                foreach (var obj in listNat44AE)
                {
                    // The count of non-empty rows serves as the next free row index. This lands
                    // after existing entries as long as they fill the top rows without gaps. The
                    // checked cast throws OverflowException if the count ever exceeds 32767.
                    short rowNo = checked((short)sprBusinessActivity_Sheet1.NonEmptyRowCount);
                    if (rowNo < 0) rowNo = 0;
                    // One spare row is kept below the last filled one. With RowCount 5 and 4
                    // filled rows, rowNo 4 is at least 4, so RowCount grows to 6 and the entry
                    // goes into row 4.
                    if (rowNo >= (sprBusinessActivity_Sheet1.RowCount - 1))
                    {
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    }
                    // Name, code and description go into columns 1, 0 and 2; column 3 is not
                    // touched here.
                    sprBusinessActivity_Sheet1.Cells[rowNo, 1].Text = obj.NameOfBusiness;
                    sprBusinessActivity_Sheet1.Cells[rowNo, 0].Text = obj.CodeAE;
                    sprBusinessActivity_Sheet1.Cells[rowNo, 2].Text = obj.Description;
                    sprBusinessActivity_Sheet1.Cells[rowNo, 4].Text = "44AE";
                }
            }
            // Each goods carriage listed under 44AE becomes one dtPL_44AE row with registration,
            // ownership flag, tonnage, holding period and presumptive income in Col1 to Col5.
            if (!ReferenceEquals(ITR6.PARTA_PL.GoodsDtlsUs44AE, null))
            {
                var listGood44AE = ITR6.PARTA_PL.GoodsDtlsUs44AE;
                foreach (var obj in listGood44AE)
                {
                    DataRow dr = dtPL_44AE.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    // Row 109's label Tag ties these vehicle rows to the presumptive-income total
                    // written into that same row afterwards.
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, 5].Tag);
                    dr["Col1"] = obj.RegNumberGoodsCarriage;
                    dr["Col2"] = obj.OwnedLeasedHiredFlag;
                    dr["Col3"] = obj.TonnageCapacity;
                    dr["Col4"] = obj.HoldingPeriod;
                    dr["Col5"] = obj.PresumptiveIncome;
                    dr["ITRType"] = "ITR-6";
                    dtPL_44AE.Rows.Add(dr);
                }
            }
            sprPLAccount_Sheet1.Cells[109, x].Text = Conversions.ToString(ITR6.PARTA_PL.TotalPrsumptvIncUs44E);

            // The per-section entries for taxpayers without books of account fill fixed row pairs
            // in column 6. Gross receipts go to rows 111 to 114 and net profit to rows 116 to 119.
            if (!ReferenceEquals(ITR6.PARTA_PL.NoBooksOfAccPLDetails, null))
            {
                var listDetails = ITR6.PARTA_PL.NoBooksOfAccPLDetails;
                foreach (var obj in listDetails)
                {
                    string secVal = obj.Section;
                    // The match is exact and case-sensitive. A section not in the four cases is
                    // ignored, and a section that appears twice ends with the values of its last
                    // entry.
                    switch (secVal)
                    {
                        case "44B":
                            {
                                // For a "44B" entry with GrossReceipt 500000 and NetProfit 37500,
                                // row 111 gets the receipt and row 116 the profit; "44BB" would
                                // use rows 112 and 117 instead.
                                sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(obj.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(obj.NetProfit);
                                break;
                            }
                        case "44BB":
                            {
                                sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(obj.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[117, 6].Text = Conversions.ToString(obj.NetProfit);
                                break;
                            }
                        case "44BBA":
                            {
                                sprPLAccount_Sheet1.Cells[113, 6].Text = Conversions.ToString(obj.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[118, 6].Text = Conversions.ToString(obj.NetProfit);
                                break;
                            }
                        case "44BBB":
                            {
                                sprPLAccount_Sheet1.Cells[114, 6].Text = Conversions.ToString(obj.GrossReceipt);
                                sprPLAccount_Sheet1.Cells[119, 6].Text = Conversions.ToString(obj.NetProfit);
                                break;
                            }
                    }
                }
            }

            // The totals for the no-books sections go to rows 115 and 120, directly under each
            // group of four. They come from the JSON, not from the rows filled above.
            if (!ReferenceEquals(ITR6.PARTA_PL.NoBooksOfAccPL, null))
            {
                sprPLAccount_Sheet1.Cells[115, x].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.GrossReceipt);
                sprPLAccount_Sheet1.Cells[120, x].Text = Conversions.ToString(ITR6.PARTA_PL.NoBooksOfAccPL.NetProfit);
            }
        }
    }
}
