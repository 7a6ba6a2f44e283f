/*
 * Copies the Ind AS profit and loss section of a parsed ITR-6 JSON object into three FarPoint
 * Spread sheets on the form: the manufacturing account, the trading account and the main P&L
 * statement. Each repeating detail list becomes rows in a DataTable field of the form.
 * ImportPartA_IndPL does all of this in one pass. Scalar amounts go straight into cell Text or
 * Value at fixed row indexes in a single column, and each list is walked item by item into its own
 * table. Every table row is keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so both must be
 * set before the call. The sheets and tables are fields of the form and are not created here; this
 * code only writes to them.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;


namespace ElveTra
{
public partial class frmITR6_24 : Form
{

    /// <summary>
    /// Fills the sheets in the order of the JSON sections: manufacturing account, trading account,
    /// P&amp;L credits, P&amp;L debits with bad-debt details, tax and appropriations, then other
    /// comprehensive income. Cell rows are hard-coded, so any change to a sheet's row layout must
    /// be mirrored in the indexes here. Table rows are only appended and nothing here clears the
    /// tables, so importing the same object twice leaves duplicate detail rows.
    /// </summary>
    private void ImportPartA_IndPL(ref ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
    {
        // Every scalar amount lands in this one column of its sheet, and the row index alone
        // selects the line item. The caption cells that supply the Tag values sit in lower columns
        // (1, 2 or 3).
        short j = 5;
        // The manufacturing block is skipped whole when the JSON has no ManufacturingAccountIndAS
        // object, and those cells keep whatever they already held.
        if (!Information.IsNothing(ITR6.ManufacturingAccountIndAS))
        {
            // Rows follow the sheet's line layout, not the field order. Opening inventory and
            // direct costs fill rows 1 to 10, factory overheads fill rows 12 to 19, and rows 6, 11
            // and 20 are not written in this block.
            sprManu_Ac_Ind_Sheet1.Cells[1, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat);
            sprManu_Ac_Ind_Sheet1.Cells[2, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs);
            sprManu_Ac_Ind_Sheet1.Cells[3, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal);
            sprManu_Ac_Ind_Sheet1.Cells[4, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases);
            sprManu_Ac_Ind_Sheet1.Cells[5, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages);
            sprManu_Ac_Ind_Sheet1.Cells[10, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses);
            sprManu_Ac_Ind_Sheet1.Cells[7, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward);
            sprManu_Ac_Ind_Sheet1.Cells[8, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel);
            sprManu_Ac_Ind_Sheet1.Cells[9, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses);
            sprManu_Ac_Ind_Sheet1.Cells[12, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages);
            sprManu_Ac_Ind_Sheet1.Cells[13, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates);
            sprManu_Ac_Ind_Sheet1.Cells[14, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance);
            sprManu_Ac_Ind_Sheet1.Cells[15, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower);
            sprManu_Ac_Ind_Sheet1.Cells[16, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses);
            sprManu_Ac_Ind_Sheet1.Cells[17, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery);
            sprManu_Ac_Ind_Sheet1.Cells[18, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads);
            sprManu_Ac_Ind_Sheet1.Cells[19, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc);
            // Closing stock is read from the separate ClosingStock object rather than
            // OpeningInventory, and fills rows 21 to 23.
            sprManu_Ac_Ind_Sheet1.Cells[21, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial);
            sprManu_Ac_Ind_Sheet1.Cells[22, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs);
            sprManu_Ac_Ind_Sheet1.Cells[23, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal);
            // Cost of goods produced sits directly on ManufacturingAccountIndAS and closes the
            // manufacturing sheet at row 24.
            sprManu_Ac_Ind_Sheet1.Cells[24, j].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd);
        }

        // Like the manufacturing block, the trading account is optional in the JSON. If it is
        // absent, the trading sheet and its two detail tables are left untouched.
        if (!Information.IsNothing(ITR6.TradingAccountIndAS))
        {
            // Sales figures start at row 2. The detail list for other operating revenue is loaded
            // before its total goes into row 4.
            spr_Trading_Ind_Sheet1.Cells[2, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfGoods);
            spr_Trading_Ind_Sheet1.Cells[3, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfServices);
            // A null list adds no rows. An empty list also adds none, because foreach simply does
            // not run.
            if (!Information.IsNothing(ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls))
            {
                foreach (var OtherOperatingRevenueDtls in ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls)
                {
                    // Each revenue item becomes one row of dtPLIAS_TR_OOR, with the item's name in
                    // Col1 and its amount in Col2. The amounts are stored as given and are not
                    // summed here; the sheet total comes from OperatingRevenueTotal instead.
                    DataRow drPLIAS_TR_OOR = dtPLIAS_TR_OOR.NewRow();
                    drPLIAS_TR_OOR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drPLIAS_TR_OOR["AY"] = TPITRMod1.strAY;
                    // The Description column copies the Tag object of the caption cell at row 4,
                    // column 3. This ties these detail rows to the same sheet line whose total is
                    // written just below.
                    drPLIAS_TR_OOR["Description"] = spr_Trading_Ind_Sheet1.Cells[4, 3].Tag;
                    drPLIAS_TR_OOR["Col1"] = OtherOperatingRevenueDtls.OperatingRevenueName;
                    drPLIAS_TR_OOR["Col2"] = OtherOperatingRevenueDtls.OperatingRevenueAmt;
                    drPLIAS_TR_OOR["ITRType"] = "ITR-6";
                    dtPLIAS_TR_OOR.Rows.Add(drPLIAS_TR_OOR);
                }
            }
            // Rows 4 and 5 take their totals from the JSON rather than adding up the detail rows
            // created above.
            spr_Trading_Ind_Sheet1.Cells[4, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OperatingRevenueTotal);
            spr_Trading_Ind_Sheet1.Cells[5, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal);
            spr_Trading_Ind_Sheet1.Cells[6, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossRcptFromProfession);
            // Duties and taxes included in sales are read from the nested ExciseCustomsVAT object
            // into rows 8 to 15, with their total in row 16.
            spr_Trading_Ind_Sheet1.Cells[8, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty);
            spr_Trading_Ind_Sheet1.Cells[9, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax);
            spr_Trading_Ind_Sheet1.Cells[10, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax);
            spr_Trading_Ind_Sheet1.Cells[11, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[12, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[13, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[14, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[15, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess);
            spr_Trading_Ind_Sheet1.Cells[16, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT);
            spr_Trading_Ind_Sheet1.Cells[17, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotRevenueFrmOperations);
            spr_Trading_Ind_Sheet1.Cells[18, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks);
            spr_Trading_Ind_Sheet1.Cells[19, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TardingAccTotCred);
            spr_Trading_Ind_Sheet1.Cells[20, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks);
            spr_Trading_Ind_Sheet1.Cells[21, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.Purchases);
            spr_Trading_Ind_Sheet1.Cells[26, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DirectExpenses);
            spr_Trading_Ind_Sheet1.Cells[23, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.CarriageInward);
            spr_Trading_Ind_Sheet1.Cells[24, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.PowerAndFuel);
            spr_Trading_Ind_Sheet1.Cells[25, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotOthDirectExpenses);
            // Other direct expense details go to dtPLIAS_TR_ODE, keyed by the caption Tag at row
            // 25, column 3. Their sum is not recomputed, because row 25 already holds
            // TotOthDirectExpenses.
            if (!Information.IsNothing(ITR6.TradingAccountIndAS.OtherDirectExpenses))
            {
                foreach (var OtherDirectExpenses in ITR6.TradingAccountIndAS.OtherDirectExpenses)
                {
                    DataRow drPLIAS_TR_ODE = dtPLIAS_TR_ODE.NewRow();
                    drPLIAS_TR_ODE["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drPLIAS_TR_ODE["AY"] = TPITRMod1.strAY;
                    drPLIAS_TR_ODE["Description"] = spr_Trading_Ind_Sheet1.Cells[25, 3].Tag;
                    drPLIAS_TR_ODE["Col1"] = OtherDirectExpenses.NatureOfDirectExpense;
                    drPLIAS_TR_ODE["Col2"] = OtherDirectExpenses.Amount;
                    drPLIAS_TR_ODE["ITRType"] = "ITR-6";
                    dtPLIAS_TR_ODE.Rows.Add(drPLIAS_TR_ODE);
                }
            }
            // Duties paid on purchases come from a second ExciseCustomsVAT object under
            // DutyTaxPay, which is not the one read for rows 8 to 16. They fill rows 28 to 39.
            spr_Trading_Ind_Sheet1.Cells[28, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
            spr_Trading_Ind_Sheet1.Cells[29, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
            spr_Trading_Ind_Sheet1.Cells[30, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
            spr_Trading_Ind_Sheet1.Cells[31, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
            spr_Trading_Ind_Sheet1.Cells[32, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
            spr_Trading_Ind_Sheet1.Cells[33, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
            spr_Trading_Ind_Sheet1.Cells[34, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[35, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[36, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[37, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            spr_Trading_Ind_Sheet1.Cells[38, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
            spr_Trading_Ind_Sheet1.Cells[39, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
            // The remaining trading lines carry cost of goods produced, gross profit, and intraday
            // trading turnover and income into rows 40 to 43.
            spr_Trading_Ind_Sheet1.Cells[40, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA);
            spr_Trading_Ind_Sheet1.Cells[41, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossProfitFrmBusProf);
            spr_Trading_Ind_Sheet1.Cells[42, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingTurnOver);
            spr_Trading_Ind_Sheet1.Cells[43, j].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingIncome);
        }

        // Unlike the two accounts above, PARTA_PLIndAS and its CreditsToPL and DebitsToPL children
        // are read without a null check, so the JSON object is expected to contain them. Gross
        // profit goes to row 0 and other income items to rows 2 to 11.
        sprIndPL_Sheet1.Cells[0, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
        sprIndPL_Sheet1.Cells[2, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc);
        sprIndPL_Sheet1.Cells[3, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions);
        sprIndPL_Sheet1.Cells[4, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends);
        sprIndPL_Sheet1.Cells[5, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc);
        sprIndPL_Sheet1.Cells[6, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
        sprIndPL_Sheet1.Cells[7, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
        sprIndPL_Sheet1.Cells[8, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv);
        sprIndPL_Sheet1.Cells[9, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct);
        sprIndPL_Sheet1.Cells[10, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
        sprIndPL_Sheet1.Cells[11, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome);
        // Other income details are stored in dtPLIAS_AOI with OthersDesc and OthersAmount. The
        // Description reuses the Tag of the caption at row 12, column 2, which is the same row
        // that then receives MiscOthIncome.
        if (!Information.IsNothing(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls))
        {
            foreach (var OtherIncDtls in ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls)
            {
                DataRow drPLIAS_AOI = dtPLIAS_AOI.NewRow();
                drPLIAS_AOI["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                drPLIAS_AOI["AY"] = TPITRMod1.strAY;
                drPLIAS_AOI["Description"] = sprIndPL_Sheet1.Cells[12, 2].Tag;
                drPLIAS_AOI["Col1"] = OtherIncDtls.OthersDesc;
                drPLIAS_AOI["Col2"] = OtherIncDtls.OthersAmount;
                drPLIAS_AOI["ITRType"] = "ITR-6";
                dtPLIAS_AOI.Rows.Add(drPLIAS_AOI);
            }
        }
        // Row 12 gets the miscellaneous other income figure after its detail rows are added. Rows
        // 13 and 14 take the other-income and total-credit totals straight from the JSON.
        sprIndPL_Sheet1.Cells[12, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome);
        sprIndPL_Sheet1.Cells[13, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome);
        sprIndPL_Sheet1.Cells[14, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL);
        // Debits start at row 15 with the direct P&L expenses from DebitPlAcnt. Row 21 is skipped,
        // so employee compensation begins at row 22.
        sprIndPL_Sheet1.Cells[15, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight);
        sprIndPL_Sheet1.Cells[16, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores);
        sprIndPL_Sheet1.Cells[17, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel);
        sprIndPL_Sheet1.Cells[18, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr);
        sprIndPL_Sheet1.Cells[19, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg);
        sprIndPL_Sheet1.Cells[20, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach);
        // Employee compensation items occupy rows 22 to 31 and their total goes in row 32, all
        // taken from the EmployeeComp object.
        sprIndPL_Sheet1.Cells[22, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages);
        sprIndPL_Sheet1.Cells[23, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus);
        sprIndPL_Sheet1.Cells[24, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb);
        sprIndPL_Sheet1.Cells[25, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash);
        sprIndPL_Sheet1.Cells[26, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft);
        sprIndPL_Sheet1.Cells[27, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund);
        sprIndPL_Sheet1.Cells[28, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF);
        sprIndPL_Sheet1.Cells[29, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund);
        sprIndPL_Sheet1.Cells[30, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund);
        sprIndPL_Sheet1.Cells[31, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr);
        sprIndPL_Sheet1.Cells[32, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp);
        // Row 33 is written only while the cboIAS combo box shows exactly "Yes". With any other
        // text, the cell keeps its previous content.
        if (cboIAS.Text == "Yes")
        {
            // The JSON flag maps "Y" to "Yes" and "N" to "No". Any other value leaves row 33
            // untouched; for example, a lower-case "y" matches neither branch, because string ==
            // is case-sensitive.
            if (ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "Y")
            {
                sprIndPL_Sheet1.Cells[33, j].Text = "Yes";
            }
            else if (ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes == "N")
            {
                sprIndPL_Sheet1.Cells[33, j].Text = "No";
            }
        }

        // The amount paid to non-residents is written regardless of the combo box and the flag
        // above.
        sprIndPL_Sheet1.Cells[34, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes);
        // Insurance premiums fill rows 36 to 39 with their total in 40. Rows 41 to 46 then take
        // staff welfare, entertainment, hospitality, conference, sales promotion and
        // advertisement.
        sprIndPL_Sheet1.Cells[36, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur);
        sprIndPL_Sheet1.Cells[37, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur);
        sprIndPL_Sheet1.Cells[38, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur);
        sprIndPL_Sheet1.Cells[39, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur);
        sprIndPL_Sheet1.Cells[40, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances);
        sprIndPL_Sheet1.Cells[41, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp);
        sprIndPL_Sheet1.Cells[42, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment);
        sprIndPL_Sheet1.Cells[43, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality);
        sprIndPL_Sheet1.Cells[44, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference);
        sprIndPL_Sheet1.Cells[45, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp);
        sprIndPL_Sheet1.Cells[46, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement);
        // Commission, royalty and professional consultancy each come as a three-part object
        // (NonResOtherCompany, Others, Total) and land in three consecutive rows. One unwritten
        // row precedes each group, giving rows 48 to 50, 52 to 54 and 56 to 58.
        sprIndPL_Sheet1.Cells[48, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany);
        sprIndPL_Sheet1.Cells[49, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others);
        sprIndPL_Sheet1.Cells[50, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total);
        sprIndPL_Sheet1.Cells[52, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany);
        sprIndPL_Sheet1.Cells[53, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others);
        sprIndPL_Sheet1.Cells[54, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total);
        sprIndPL_Sheet1.Cells[56, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany);
        sprIndPL_Sheet1.Cells[57, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others);
        sprIndPL_Sheet1.Cells[58, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total);
        sprIndPL_Sheet1.Cells[59, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge);
        sprIndPL_Sheet1.Cells[60, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp);
        sprIndPL_Sheet1.Cells[61, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp);
        sprIndPL_Sheet1.Cells[62, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp);
        sprIndPL_Sheet1.Cells[63, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp);
        sprIndPL_Sheet1.Cells[64, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp);
        sprIndPL_Sheet1.Cells[65, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp);
        sprIndPL_Sheet1.Cells[66, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp);
        sprIndPL_Sheet1.Cells[67, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship);
        sprIndPL_Sheet1.Cells[68, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift);
        sprIndPL_Sheet1.Cells[69, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation);
        // Rates and taxes reuse the ExciseCustomsVAT shape but add a Cess field. This group
        // therefore spans rows 71 to 80, one row longer than the trading-account tax groups.
        sprIndPL_Sheet1.Cells[71, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
        sprIndPL_Sheet1.Cells[72, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
        sprIndPL_Sheet1.Cells[73, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
        sprIndPL_Sheet1.Cells[74, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess);
        sprIndPL_Sheet1.Cells[75, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
        sprIndPL_Sheet1.Cells[76, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
        sprIndPL_Sheet1.Cells[77, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
        sprIndPL_Sheet1.Cells[78, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
        sprIndPL_Sheet1.Cells[79, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
        sprIndPL_Sheet1.Cells[80, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
        sprIndPL_Sheet1.Cells[81, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee);
        // Other expense details go to dtPLIAS_OthEx. The Description Tag is read from column 1 of
        // row 82, whereas the other P&L detail tables read their caption Tag from column 2.
        if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
        {
            foreach (var OtherExpensesDtls in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
            {
                DataRow drPLIAS_OthEx = dtPLIAS_OthEx.NewRow();
                drPLIAS_OthEx["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                drPLIAS_OthEx["AY"] = TPITRMod1.strAY;
                drPLIAS_OthEx["Description"] = sprIndPL_Sheet1.Cells[82, 1].Tag;
                drPLIAS_OthEx["Col1"] = OtherExpensesDtls.ExpenseNature;
                drPLIAS_OthEx["Col2"] = OtherExpensesDtls.Amount;
                drPLIAS_OthEx["ITRType"] = "ITR-6";
                dtPLIAS_OthEx.Rows.Add(drPLIAS_OthEx);
            }
        }
        // The other-expenses total is taken from the JSON, not summed from the detail rows above.
        sprIndPL_Sheet1.Cells[82, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses);
        // Row 83 is set to 0 before the bad-debt block. Its value is rebuilt from the detail list
        // on each import and stays 0 when BadDebtDtls or its amount list is missing.
        sprIndPL_Sheet1.Cells[83, j].Value = 0;
        if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls))
        {
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
            {
                foreach (var BadDebtAmtDtls in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                {
                    DataRow drPLIAS_BadD = dtPLIAS_BadD.NewRow();
                    drPLIAS_BadD["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drPLIAS_BadD["AY"] = TPITRMod1.strAY;
                    // Bad debts with a PAN go to dtPLIAS_BadD, with the PAN in Col1 and the amount
                    // in Col2, keyed by the caption Tag at row 83, column 2.
                    drPLIAS_BadD["Description"] = sprIndPL_Sheet1.Cells[83, 2].Tag;
                    drPLIAS_BadD["Col1"] = BadDebtAmtDtls.PAN;
                    drPLIAS_BadD["Col2"] = BadDebtAmtDtls.Amount;
                    // Running total: Val reads the current cell Value and the item amount as
                    // Doubles and adds them. For example, with amounts 1500 and 2500 the cell goes
                    // 0, then 1500, then 4000. A non-numeric amount text adds 0.
                    sprIndPL_Sheet1.Cells[83, j].Value = Conversion.Val(sprIndPL_Sheet1.Cells[83, j].Value) + Conversion.Val(BadDebtAmtDtls.Amount);
                    drPLIAS_BadD["ITRType"] = "ITR-6";
                    dtPLIAS_BadD.Rows.Add(drPLIAS_BadD);
                }
            }

            // Bad debts where no PAN is available carry a name and address. Each becomes one
            // dtPLIAS_OthBadD row with ten data columns, and its amount is added into row 84.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
            {
                foreach (var OthersPANNotAvlblDtl in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                {
                    DataRow drPLIAS_OthBadD = dtPLIAS_OthBadD.NewRow();
                    drPLIAS_OthBadD["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    drPLIAS_OthBadD["AY"] = TPITRMod1.strAY;
                    drPLIAS_OthBadD["Description"] = sprIndPL_Sheet1.Cells[84, 2].Tag;
                    drPLIAS_OthBadD["Col1"] = OthersPANNotAvlblDtl.Name;
                    drPLIAS_OthBadD["Col2"] = OthersPANNotAvlblDtl.FlatDoorBlockNumber;
                    drPLIAS_OthBadD["Col3"] = OthersPANNotAvlblDtl.PremisesBuildingName;
                    drPLIAS_OthBadD["Col4"] = OthersPANNotAvlblDtl.RoadStreetPostOffice;
                    drPLIAS_OthBadD["Col5"] = OthersPANNotAvlblDtl.AreaLocality;
                    drPLIAS_OthBadD["Col6"] = OthersPANNotAvlblDtl.TownCityDistrict;
                    // State and country codes are passed through TPITRMod1.DecodeState and
                    // TPITRMod1.GetCountryName before storage, instead of being kept as raw codes.
                    drPLIAS_OthBadD["Col7"] = TPITRMod1.DecodeState(OthersPANNotAvlblDtl.StateCode);
                    drPLIAS_OthBadD["Col8"] = TPITRMod1.GetCountryName(OthersPANNotAvlblDtl.CountryCode);
                    drPLIAS_OthBadD["Col9"] = OthersPANNotAvlblDtl.PinCode;
                    // Col9 first takes PinCode. When Val of it is 0 (empty text, or text that does
                    // not start with a digit), ZipCode replaces it. For example, PinCode "" gives
                    // 0, so ZipCode is stored; PinCode "123456" gives 123456 and is kept.
                    if (Conversion.Val(OthersPANNotAvlblDtl.PinCode) == 0)
                        drPLIAS_OthBadD["Col9"] = OthersPANNotAvlblDtl.ZipCode;
                    drPLIAS_OthBadD["Col10"] = OthersPANNotAvlblDtl.Amount;
                    // Row 84 is summed the same way as row 83, adding each amount to the value
                    // already in the cell, but the result is written as Text. Unlike row 83, row
                    // 84 is not set to 0 first, so the sum starts from whatever the cell held
                    // before.
                    sprIndPL_Sheet1.Cells[84, j].Text = Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[84, j].Value) + Conversion.Val(OthersPANNotAvlblDtl.Amount));
                    drPLIAS_OthBadD["ITRType"] = "ITR-6";
                    dtPLIAS_OthBadD.Rows.Add(drPLIAS_OthBadD);
                }
            }

            // Rows 85 and 86 take OthersAmtLt1Lakh and the BadDebt figure directly. They sit
            // inside the BadDebtDtls check, so both stay unchanged when that object is absent.
            sprIndPL_Sheet1.Cells[85, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
            sprIndPL_Sheet1.Cells[86, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
        }

        // From here the debits are read without further null checks. Provisions, PBIDTA, the
        // interest split in rows 91 to 93, depreciation and PBT fill rows 87 to 95.
        sprIndPL_Sheet1.Cells[87, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
        sprIndPL_Sheet1.Cells[88, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
        sprIndPL_Sheet1.Cells[89, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA);
        sprIndPL_Sheet1.Cells[91, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
        sprIndPL_Sheet1.Cells[92, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
        sprIndPL_Sheet1.Cells[93, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
        sprIndPL_Sheet1.Cells[94, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort);
        sprIndPL_Sheet1.Cells[95, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT);
        // Tax provisions, profit after tax, balance brought forward and the amount available for
        // appropriation fill rows 96 to 100.
        sprIndPL_Sheet1.Cells[96, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax);
        sprIndPL_Sheet1.Cells[97, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax);
        sprIndPL_Sheet1.Cells[98, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax);
        sprIndPL_Sheet1.Cells[99, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr);
        sprIndPL_Sheet1.Cells[100, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr);
        // Appropriations are written to Value through Conversion.Val, so these cells hold Doubles
        // rather than text, and a non-numeric field becomes 0. Row 101 is not written.
        sprIndPL_Sheet1.Cells[102, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
        sprIndPL_Sheet1.Cells[103, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
        sprIndPL_Sheet1.Cells[104, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
        sprIndPL_Sheet1.Cells[105, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
        sprIndPL_Sheet1.Cells[106, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
        sprIndPL_Sheet1.Cells[107, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
        // PartnerAccBalTrf goes back to the Text property and lands in row 108.
        sprIndPL_Sheet1.Cells[108, j].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf);
        // Other comprehensive income is optional. When it is null, rows 110 to 126 and both OCI
        // detail tables are left as they were.
        if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc))
        {
            // These cells receive the JSON values as they are, without Val or ToString, so each
            // cell holds whatever type the property has.
            sprIndPL_Sheet1.Cells[110, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus;
            sprIndPL_Sheet1.Cells[111, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans;
            sprIndPL_Sheet1.Cells[112, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI;
            sprIndPL_Sheet1.Cells[113, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl;
            sprIndPL_Sheet1.Cells[114, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc;
            // Items not reclassified to P&L add rows to dtPLIAS_ItemsNotRecls with OthersDesc and
            // OthersAmount, keyed by the caption Tag at row 115, column 2.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls))
            {
                foreach (var OtherIncDtls1 in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls)
                {
                    DataRow itemsNotRecls = dtPLIAS_ItemsNotRecls.NewRow();
                    itemsNotRecls["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    itemsNotRecls["AY"] = TPITRMod1.strAY;
                    itemsNotRecls["Description"] = sprIndPL_Sheet1.Cells[115, 2].Tag;
                    itemsNotRecls["Col1"] = OtherIncDtls1.OthersDesc;
                    itemsNotRecls["Col2"] = OtherIncDtls1.OthersAmount;
                    itemsNotRecls["ITRType"] = "ITR-6";
                    dtPLIAS_ItemsNotRecls.Rows.Add(itemsNotRecls);
                }
            }
            // Rows 115 to 117 take their totals from the JSON, not from the detail rows just
            // added.
            sprIndPL_Sheet1.Cells[115, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal;
            sprIndPL_Sheet1.Cells[116, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL;
            sprIndPL_Sheet1.Cells[117, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL;
            // Only ExchangeDiff is written raw. The reclassified-item amounts that follow pass
            // through Conversion.Val and are stored as Doubles.
            sprIndPL_Sheet1.Cells[119, j].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff;
            sprIndPL_Sheet1.Cells[120, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI);
            sprIndPL_Sheet1.Cells[121, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss);
            sprIndPL_Sheet1.Cells[122, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI);
            // Reclassified-item details use NatureOfIncome and Amount, a different shape from the
            // list above. They go to dtPLIAS_ItemsRecls, keyed by the Tag at row 123, column 2.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls))
            {
                foreach (var OtherIncDtls in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls)
                {
                    DataRow itemsRecls = dtPLIAS_ItemsRecls.NewRow();
                    itemsRecls["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    itemsRecls["AY"] = TPITRMod1.strAY;
                    itemsRecls["Description"] = sprIndPL_Sheet1.Cells[123, 2].Tag;
                    itemsRecls["Col1"] = OtherIncDtls.NatureOfIncome;
                    itemsRecls["Col2"] = OtherIncDtls.Amount;
                    itemsRecls["ITRType"] = "ITR-6";
                    dtPLIAS_ItemsRecls.Rows.Add(itemsRecls);
                }
            }
            sprIndPL_Sheet1.Cells[123, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal);
            sprIndPL_Sheet1.Cells[124, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL);
            sprIndPL_Sheet1.Cells[125, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL);
            // Total comprehensive income goes to row 126, the last row this method writes.
            sprIndPL_Sheet1.Cells[126, j].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome);
        }
    }
}
}
