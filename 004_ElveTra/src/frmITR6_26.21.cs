/*
 * Copies the IndAS part of a deserialized ITR-6 return into the form's three spreadsheet grids and
 * its detail DataTables. ImportPartA_IndPL runs three stages in order: the manufacturing account,
 * then the trading account, then PARTA_PLIndAS with its optional other comprehensive income. Each
 * scalar goes into column 5 of a fixed row on sprManu_Ac_Ind_Sheet1, spr_Trading_Ind_Sheet1 or
 * sprIndPL_Sheet1. Each repeating list in the JSON becomes rows in one of the form's dtPLIAS_*
 * tables. Those rows are stamped with the assessee number and strAY held in TPITRMod1, and with
 * the Tag of the sheet row the list belongs to. Two bad debt rows are built as running sums of
 * list amounts, and one yes/no row depends on the cboIAS selection, so those cells depend on the
 * combo and on the cells' earlier contents.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// ITR6 is passed by ref but only read; nothing in the body reassigns it. The manufacturing
        /// and trading stages are each skipped whole when their JSON object is absent. The
        /// PARTA_PLIndAS stage runs on every call and dereferences PARTA_PLIndAS, CreditsToPL,
        /// OthIncome, DebitsToPL, DebitPlAcnt and TaxProvAppr directly, so the caller is expected
        /// to pass a return that carries them. Cell writes replace earlier content, but DataTable
        /// rows are only appended; nothing in this method clears the dtPLIAS_* tables before adding
        /// to them.
        /// </summary>
        private void ImportPartA_IndPL(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every imported figure lands in column 5 of its sheet. Label columns (3 on the
            // trading sheet, 1 or 2 on the PL sheet) are only read for their Tag. Changing this
            // index moves all writes together, including the running totals built on rows 83 and
            // 84.
            int col = 5;

            // Information.IsNothing guards the whole manufacturing section, so a return without it
            // leaves sprManu_Ac_Ind_Sheet1 exactly as it was rather than blanking it.
            if (!Information.IsNothing(ITR6.ManufacturingAccountIndAS))
            {
                // Rows are fixed positions in the sheet layout, not a count through the JSON
                // fields. The opening inventory lines start at row 1, the closing stock lines sit
                // on rows 21 to 23, and CostOfGoodsPrdcd is on row 24.
                sprManu_Ac_Ind_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat);
                sprManu_Ac_Ind_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs);
                sprManu_Ac_Ind_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal);
                sprManu_Ac_Ind_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases);
                sprManu_Ac_Ind_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages);
                // DirectExpenses is placed on row 10, below the CarriageInward, PowerAndFuel and
                // OthDirectExpenses rows 7 to 9 written on the next lines. Statement order here
                // does not follow row order, so a change to the sheet layout means finding each
                // line by its row index, not by its place in this list.
                sprManu_Ac_Ind_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward);
                sprManu_Ac_Ind_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel);
                sprManu_Ac_Ind_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages);
                sprManu_Ac_Ind_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates);
                sprManu_Ac_Ind_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance);
                sprManu_Ac_Ind_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower);
                sprManu_Ac_Ind_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery);
                sprManu_Ac_Ind_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads);
                sprManu_Ac_Ind_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc);
                // Closing stock comes from ManufacturingAccountIndAS.ClosingStock, a sibling of
                // OpeningInventory, while CostOfGoodsPrdcd on row 24 is read directly from
                // ManufacturingAccountIndAS.
                sprManu_Ac_Ind_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial);
                sprManu_Ac_Ind_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs);
                sprManu_Ac_Ind_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal);
                sprManu_Ac_Ind_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd);
            }

            // The same all-or-nothing guard applies to the trading account. When it is absent,
            // neither the trading cells nor the two trading detail tables receive anything.
            if (!Information.IsNothing(ITR6.TradingAccountIndAS))
            {
                spr_Trading_Ind_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfGoods);
                spr_Trading_Ind_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfServices);
                // The list of other operating revenue lines is optional. A null list is skipped by
                // the check, and an empty list adds no rows because the loop body never runs. The
                // row 4 figure is written after the loop from OperatingRevenueTotal, not summed
                // from the rows stored here.
                if (!Information.IsNothing(ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls))
                {
                    foreach (var itm4 in ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls)
                    {
                        // Each list entry becomes one row of dtPLIAS_TR_OOR. AssesseeNo and AY
                        // come from TPITRMod1 rather than from the JSON, so they must already hold
                        // the current assessee's values before import. Description is the Tag
                        // object of the row 4 label cell in column 3, which ties these detail rows
                        // to that sheet line. Two entries in the JSON give two rows with the same
                        // Description.
                        DataRow dr = dtPLIAS_TR_OOR.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = spr_Trading_Ind_Sheet1.Cells[4, 3].Tag;
                        dr["Col1"] = itm4.OperatingRevenueName;
                        dr["Col2"] = itm4.OperatingRevenueAmt;
                        // Every detail row added in this method carries the literal ITR-6 as its
                        // ITRType.
                        dr["ITRType"] = "ITR-6";
                        dtPLIAS_TR_OOR.Rows.Add(dr);
                    }
                }
                spr_Trading_Ind_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OperatingRevenueTotal);
                spr_Trading_Ind_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal);
                spr_Trading_Ind_Sheet1.Cells[6, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossRcptFromProfession);
                // Rows 8 to 16 read the ExciseCustomsVAT object directly under
                // TradingAccountIndAS, and rows 28 to 39 later read DutyTaxPay.ExciseCustomsVAT.
                // The two groups share field names but come from different objects and go to
                // different rows, so copying a line between them means changing both the path and
                // the row.
                spr_Trading_Ind_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty);
                spr_Trading_Ind_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax);
                spr_Trading_Ind_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax);
                spr_Trading_Ind_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess);
                spr_Trading_Ind_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT);
                spr_Trading_Ind_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotRevenueFrmOperations);
                spr_Trading_Ind_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks);
                spr_Trading_Ind_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TardingAccTotCred);
                spr_Trading_Ind_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks);
                spr_Trading_Ind_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.Purchases);
                // DirectExpenses goes to row 26, below rows 23 to 25 written on the next three
                // lines; row 22 is not written by this block.
                spr_Trading_Ind_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DirectExpenses);
                spr_Trading_Ind_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.CarriageInward);
                spr_Trading_Ind_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.PowerAndFuel);
                spr_Trading_Ind_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotOthDirectExpenses);
                // Other direct expense entries go to dtPLIAS_TR_ODE, with the Tag of the row 25
                // label as Description. Row 25 itself receives TotOthDirectExpenses from the JSON,
                // not a sum of these entries.
                if (!Information.IsNothing(ITR6.TradingAccountIndAS.OtherDirectExpenses))
                {
                    foreach (var itm5 in ITR6.TradingAccountIndAS.OtherDirectExpenses)
                    {
                        DataRow dr = dtPLIAS_TR_ODE.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = spr_Trading_Ind_Sheet1.Cells[25, 3].Tag;
                        dr["Col1"] = itm5.NatureOfDirectExpense;
                        dr["Col2"] = itm5.Amount;
                        dr["ITRType"] = "ITR-6";
                        dtPLIAS_TR_ODE.Rows.Add(dr);
                    }
                }
                // This group begins with CustomDuty, CounterVailDuty and SplAddDuty on rows 28 to
                // 30, ahead of the fields it shares with the group on rows 8 to 16, so its rows
                // are offset by three from that group.
                spr_Trading_Ind_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                spr_Trading_Ind_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                spr_Trading_Ind_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                spr_Trading_Ind_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                spr_Trading_Ind_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                spr_Trading_Ind_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                spr_Trading_Ind_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[35, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                spr_Trading_Ind_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
                // GoodsCostPrdcdFrmMA is taken as given from the trading object rather than copied
                // from row 24 of the manufacturing sheet, so the two cells show whatever the JSON
                // holds for each.
                spr_Trading_Ind_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA);
                spr_Trading_Ind_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossProfitFrmBusProf);
                spr_Trading_Ind_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingTurnOver);
                spr_Trading_Ind_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingIncome);
                spr_Trading_Ind_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TurnoverFutureTrd);
                spr_Trading_Ind_Sheet1.Cells[45, col].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IncomeFutureTrd);
            }

            // This stage runs whether or not the two earlier blocks did. Row 0 takes
            // GrossProfitTrnsfFrmTrdAcc straight from the JSON rather than from trading row 41,
            // and row 1 is not written.
            sprIndPL_Sheet1.Cells[0, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
            sprIndPL_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc);
            sprIndPL_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions);
            sprIndPL_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends);
            sprIndPL_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc);
            sprIndPL_Sheet1.Cells[6, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
            sprIndPL_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
            sprIndPL_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv);
            sprIndPL_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct);
            sprIndPL_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
            sprIndPL_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome);
            // Other income detail lines go to dtPLIAS_AOI under the Tag of label cell (12, 2). Row
            // 12 then receives MiscOthIncome and row 13 receives TotOthIncome from the JSON, so
            // the detail rows are stored but not summed here.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls))
            {
                foreach (var itm6 in ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls)
                {
                    DataRow dr = dtPLIAS_AOI.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprIndPL_Sheet1.Cells[12, 2].Tag;
                    dr["Col1"] = itm6.OthersDesc;
                    dr["Col2"] = itm6.OthersAmount;
                    dr["ITRType"] = "ITR-6";
                    dtPLIAS_AOI.Rows.Add(dr);
                }
            }
            sprIndPL_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome);
            sprIndPL_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome);
            sprIndPL_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL);

            sprIndPL_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight);
            sprIndPL_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores);
            sprIndPL_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel);
            sprIndPL_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr);
            sprIndPL_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg);
            sprIndPL_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach);
            // Employee compensation items fill rows 22 to 32, with TotEmployeeComp on row 32, all
            // read from the nested EmployeeComp object; row 21 is not written.
            sprIndPL_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages);
            sprIndPL_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus);
            sprIndPL_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb);
            sprIndPL_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash);
            sprIndPL_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft);
            sprIndPL_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund);
            sprIndPL_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF);
            sprIndPL_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund);
            sprIndPL_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund);
            sprIndPL_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr);
            sprIndPL_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp);
            // Row 33 is written only when the cboIAS text is exactly Yes. CompareString with
            // textCompare false does a binary, case-sensitive comparison, so yes or YES do not
            // match. In that case a flag of Y becomes Yes and N becomes No. Any other flag value,
            // or a combo not set to Yes, leaves row 33 holding whatever it had before.
            if (Operators.CompareString(cboIAS.Text, "Yes", false) == 0)
            {
                if (Operators.CompareString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
                {
                    sprIndPL_Sheet1.Cells[33, col].Text = "Yes";
                }
                else if (Operators.CompareString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", false) == 0)
                {
                    sprIndPL_Sheet1.Cells[33, col].Text = "No";
                }
            }
            // AmtPaidToNonRes on row 34 is written whatever the combo or the flag above holds.
            sprIndPL_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes);
            sprIndPL_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur);
            sprIndPL_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur);
            sprIndPL_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur);
            sprIndPL_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur);
            sprIndPL_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances);
            sprIndPL_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp);
            sprIndPL_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment);
            sprIndPL_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality);
            sprIndPL_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference);
            sprIndPL_Sheet1.Cells[45, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp);
            sprIndPL_Sheet1.Cells[46, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement);
            // The commission, royalty and professional fee groups each take three consecutive rows
            // (NonResOtherCompany, Others, Total), with one row left unwritten before each group:
            // 48 to 50, 52 to 54 and 56 to 58.
            sprIndPL_Sheet1.Cells[48, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[49, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others);
            sprIndPL_Sheet1.Cells[50, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total);
            sprIndPL_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[53, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others);
            sprIndPL_Sheet1.Cells[54, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total);
            sprIndPL_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others);
            sprIndPL_Sheet1.Cells[58, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total);
            sprIndPL_Sheet1.Cells[59, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge);
            sprIndPL_Sheet1.Cells[60, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp);
            sprIndPL_Sheet1.Cells[61, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp);
            sprIndPL_Sheet1.Cells[62, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp);
            sprIndPL_Sheet1.Cells[63, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp);
            sprIndPL_Sheet1.Cells[64, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp);
            sprIndPL_Sheet1.Cells[65, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp);
            sprIndPL_Sheet1.Cells[66, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp);
            sprIndPL_Sheet1.Cells[67, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship);
            sprIndPL_Sheet1.Cells[68, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift);
            sprIndPL_Sheet1.Cells[69, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation);
            // The rates and taxes object also carries Cess on row 74. This pushes its later fields
            // one row further down than the matching trading sheet group, with its total landing
            // on row 80.
            sprIndPL_Sheet1.Cells[71, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
            sprIndPL_Sheet1.Cells[72, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
            sprIndPL_Sheet1.Cells[73, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
            sprIndPL_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess);
            sprIndPL_Sheet1.Cells[75, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
            sprIndPL_Sheet1.Cells[76, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
            sprIndPL_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
            sprIndPL_Sheet1.Cells[78, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            sprIndPL_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
            sprIndPL_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
            sprIndPL_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee);
            // Other expense details go to dtPLIAS_OthEx, and their Description is taken from the
            // Tag in column 1 of row 82.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
            {
                foreach (var itm7 in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                {
                    DataRow dr = dtPLIAS_OthEx.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprIndPL_Sheet1.Cells[82, 1].Tag;
                    dr["Col1"] = itm7.ExpenseNature;
                    dr["Col2"] = itm7.Amount;
                    dr["ITRType"] = "ITR-6";
                    dtPLIAS_OthEx.Rows.Add(dr);
                }
            }
            // Row 82 gets OtherExpenses from the JSON after the detail rows are stored; the two
            // are not compared here.
            sprIndPL_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses);

            // Row 83 is set to 0 before the bad debt block so the loop below starts its running
            // sum from zero on each import. The reset sits outside the BadDebtDtls check, so a
            // return without bad debt details still ends with 0 in this cell.
            sprIndPL_Sheet1.Cells[83, col].Value = 0;
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls))
            {
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
                {
                    // Each bad debt entry with a PAN becomes a dtPLIAS_BadD row and also adds to
                    // row 83. Conversion.Val parses the leading number of each value's string
                    // form. Amounts 5000 and 2500 leave the cell at 0 + 5000 + 2500 = 7500, and a
                    // non-numeric amount adds 0 instead of throwing.
                    foreach (var itm8 in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                    {
                        DataRow dr = dtPLIAS_BadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprIndPL_Sheet1.Cells[83, 2].Tag;
                        dr["Col1"] = itm8.PAN;
                        dr["Col2"] = itm8.Amount;
                        sprIndPL_Sheet1.Cells[83, col].Value = Conversion.Val(sprIndPL_Sheet1.Cells[83, col].Value) + Conversion.Val(itm8.Amount);
                        dr["ITRType"] = "ITR-6";
                        dtPLIAS_BadD.Rows.Add(dr);
                    }
                }
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
                {
                    // Entries without a PAN go to dtPLIAS_OthBadD. The party's name and address
                    // are spread over Col1 to Col9 and the amount goes in Col10.
                    foreach (var itm9 in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                    {
                        DataRow dr = dtPLIAS_OthBadD.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprIndPL_Sheet1.Cells[84, 2].Tag;
                        dr["Col1"] = itm9.Name;
                        dr["Col2"] = itm9.FlatDoorBlockNumber;
                        dr["Col3"] = itm9.PremisesBuildingName;
                        dr["Col4"] = itm9.RoadStreetPostOffice;
                        dr["Col5"] = itm9.AreaLocality;
                        dr["Col6"] = itm9.TownCityDistrict;
                        // State and country codes are turned into text by TPITRMod1.DecodeState
                        // and GetCountryName before storage. The table holds whatever those
                        // helpers return for each code, not the raw code.
                        dr["Col7"] = TPITRMod1.DecodeState(itm9.StateCode);
                        dr["Col8"] = TPITRMod1.GetCountryName(itm9.CountryCode);
                        dr["Col9"] = itm9.PinCode;
                        // Col9 first takes PinCode. When Val of it is 0, which happens for an
                        // empty, zero or non-numeric pin, the row stores ZipCode instead. A pin of
                        // 123456 is kept, while a blank pin with zip 98765 stores 98765.
                        if (Conversion.Val(itm9.PinCode) == 0) { dr["Col9"] = itm9.ZipCode; }
                        dr["Col10"] = itm9.Amount;
                        // Row 84 is built up through its text: each pass reads the cell's current
                        // Value, adds this entry's amount and writes the sum back. The sum starts
                        // from whatever value the cell holds when this loop begins.
                        sprIndPL_Sheet1.Cells[84, col].Text = Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[84, col].Value) + Conversion.Val(itm9.Amount));
                        dr["ITRType"] = "ITR-6";
                        dtPLIAS_OthBadD.Rows.Add(dr);
                    }
                }
                // OthersAmtLt1Lakh and BadDebt are written only when BadDebtDtls exists; without
                // it, rows 85 and 86 keep their earlier content.
                sprIndPL_Sheet1.Cells[85, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprIndPL_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }
            // From here through row 108 the values come straight from DebitPlAcnt and TaxProvAppr
            // with no null checks. Rows 90 and 101 are not written.
            sprIndPL_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprIndPL_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            sprIndPL_Sheet1.Cells[89, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA);
            // Interest uses the same three-row pattern as commission and royalty, on rows 91 to
            // 93. The third row takes InterestExpdr rather than a field named Total.
            sprIndPL_Sheet1.Cells[91, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[92, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
            sprIndPL_Sheet1.Cells[93, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            sprIndPL_Sheet1.Cells[94, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprIndPL_Sheet1.Cells[95, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT);
            sprIndPL_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprIndPL_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprIndPL_Sheet1.Cells[98, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprIndPL_Sheet1.Cells[99, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprIndPL_Sheet1.Cells[100, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr);
            // Appropriations are stored as numbers through Conversion.Val into Value rather than
            // as text, so a non-numeric field shows as 0.
            sprIndPL_Sheet1.Cells[102, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprIndPL_Sheet1.Cells[103, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprIndPL_Sheet1.Cells[104, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprIndPL_Sheet1.Cells[105, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprIndPL_Sheet1.Cells[106, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprIndPL_Sheet1.Cells[107, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            sprIndPL_Sheet1.Cells[108, col].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf);

            // Other comprehensive income is optional as a whole. When it is present,
            // ItemsNotReclsfdPnL and ItemsReclsfdPnL are both read without their own checks.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc))
            {
                // Rows 110 to 117 assign the JSON values to Value unchanged, without
                // Conversion.Val, so each cell receives the property's own type.
                sprIndPL_Sheet1.Cells[110, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus;
                sprIndPL_Sheet1.Cells[111, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans;
                sprIndPL_Sheet1.Cells[112, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI;
                sprIndPL_Sheet1.Cells[113, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl;
                sprIndPL_Sheet1.Cells[114, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc;
                // Detail lines for items not reclassified go to dtPLIAS_ItemsNotRecls under the
                // Tag of cell (115, 2). Row 115 then takes OthersTotal from the JSON.
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls))
                {
                    foreach (var itm10 in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls)
                    {
                        DataRow dr = dtPLIAS_ItemsNotRecls.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprIndPL_Sheet1.Cells[115, 2].Tag;
                        dr["Col1"] = itm10.OthersDesc;
                        dr["Col2"] = itm10.OthersAmount;
                        dr["ITRType"] = "ITR-6";
                        dtPLIAS_ItemsNotRecls.Rows.Add(dr);
                    }
                }
                sprIndPL_Sheet1.Cells[115, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal;
                sprIndPL_Sheet1.Cells[116, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL;
                sprIndPL_Sheet1.Cells[117, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL;
                // ExchangeDiff on row 119 is assigned unchanged, while rows 120 to 126 pass
                // through Conversion.Val before being stored.
                sprIndPL_Sheet1.Cells[119, col].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff;
                sprIndPL_Sheet1.Cells[120, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI);
                sprIndPL_Sheet1.Cells[121, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss);
                sprIndPL_Sheet1.Cells[122, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI);
                // Reclassified item details use NatureOfIncome and Amount rather than OthersDesc
                // and OthersAmount, and are filed under the Tag of cell (123, 2) in
                // dtPLIAS_ItemsRecls.
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls))
                {
                    foreach (var itm11 in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls)
                    {
                        DataRow dr = dtPLIAS_ItemsRecls.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = sprIndPL_Sheet1.Cells[123, 2].Tag;
                        dr["Col1"] = itm11.NatureOfIncome;
                        dr["Col2"] = itm11.Amount;
                        dr["ITRType"] = "ITR-6";
                        dtPLIAS_ItemsRecls.Rows.Add(dr);
                    }
                }
                sprIndPL_Sheet1.Cells[123, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal);
                sprIndPL_Sheet1.Cells[124, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL);
                sprIndPL_Sheet1.Cells[125, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL);
                // TotalComprIncome on row 126 is the last cell written. It is copied from the
                // JSON, not added up from rows 110 to 125.
                sprIndPL_Sheet1.Cells[126, col].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome);
            }
        }
    }
}
