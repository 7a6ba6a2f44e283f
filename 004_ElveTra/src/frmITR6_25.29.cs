/*
 * Copies an already parsed ITR6JSon return object into the form's FarPoint Spread sheets, and
 * copies its repeating detail lines into in-memory DataTables. ImportPartA_IndPL walks the
 * ManufacturingAccountIndAS, TradingAccountIndAS and PARTA_PLIndAS branches in that order, and
 * within the last one the OtherComprnsvInc branch. Each single amount goes into column 5 of a
 * fixed sheet row, either as text or as a value. Each JSON list becomes DataRows appended to a
 * table and stamped with TPITRMod1.intAssesseeNo, TPITRMod1.strAY, the Tag of the sheet cell for
 * that heading and the literal "ITR-6". The method reads those two module values and cboIAS.Text
 * as it goes, so they must be set before the call.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;
using VB = Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Reads ITR6 only: although it is passed by ref, no line here assigns to it. Besides the
        /// three sheets it appends to eight DataTables (dtPLIAS_TR_OOR, dtPLIAS_TR_ODE,
        /// dtPLIAS_AOI, dtPLIAS_OthEx, dtPLIAS_BadD, dtPLIAS_OthBadD, dtPLIAS_ItemsNotRecls and
        /// dtPLIAS_ItemsRecls). It never clears them, so rows already present stay and a second
        /// call for the same return adds its lines again. There is no catch anywhere, so an
        /// exception stops the import at that point and leaves the cells and rows written before it
        /// in place.
        /// </summary>
        private void ImportPartA_IndPL(ref ITR6JSon ITR6)
        {
            // Every amount in this method goes to column C of its row on all three sheets. The
            // description Tags read for the detail tables come from other columns (3, 2 or 1) of
            // the same rows. Changing C moves every written amount at once but leaves those Tag
            // reads where they are.
            short C = 5;
            // The manufacturing block runs only when that branch exists. Its OpeningInventory and
            // ClosingStock children are then dereferenced without their own checks, so if either
            // is null a NullReferenceException is thrown.
            if (!Information.IsNothing(ITR6.ManufacturingAccountIndAS))
            {
                sprManu_Ac_Ind_Sheet1.Cells[1, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckRawMat);
                sprManu_Ac_Ind_Sheet1.Cells[2, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngStckWrkinPrgrs);
                sprManu_Ac_Ind_Sheet1.Cells[3, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OpngInvntryTotal);
                sprManu_Ac_Ind_Sheet1.Cells[4, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.Purchases);
                sprManu_Ac_Ind_Sheet1.Cells[5, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectWages);
                sprManu_Ac_Ind_Sheet1.Cells[10, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DirectExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[7, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.CarriageInward);
                sprManu_Ac_Ind_Sheet1.Cells[8, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.PowerAndFuel);
                sprManu_Ac_Ind_Sheet1.Cells[9, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.OthDirectExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[12, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.IndirectWages);
                sprManu_Ac_Ind_Sheet1.Cells[13, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryRentAndRates);
                sprManu_Ac_Ind_Sheet1.Cells[14, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryInsurance);
                sprManu_Ac_Ind_Sheet1.Cells[15, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryFuelAndPower);
                sprManu_Ac_Ind_Sheet1.Cells[16, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.FactoryGeneralExpenses);
                sprManu_Ac_Ind_Sheet1.Cells[17, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.DeprctnOfFactoryMachinery);
                // TotalFactoryOverheads and TotalDebtsManfctrngAcc are copied from the JSON as
                // given. Nothing here adds up the rows above them, so the sheet shows exactly the
                // return's figures even if they do not match.
                sprManu_Ac_Ind_Sheet1.Cells[18, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalFactoryOverheads);
                sprManu_Ac_Ind_Sheet1.Cells[19, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.OpeningInventory.TotalDebtsManfctrngAcc);
                // The closing stock rows come from the ClosingStock child rather than
                // OpeningInventory. Row 20, between the two groups, is not written.
                sprManu_Ac_Ind_Sheet1.Cells[21, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckRawMaterial);
                sprManu_Ac_Ind_Sheet1.Cells[22, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckWrkInPrgrs);
                sprManu_Ac_Ind_Sheet1.Cells[23, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.ClosingStock.ClsngStckTotal);
                // CostOfGoodsPrdcd is read from the manufacturing account object itself, not from
                // either of its children.
                sprManu_Ac_Ind_Sheet1.Cells[24, C].Text = Conversions.ToString(ITR6.ManufacturingAccountIndAS.CostOfGoodsPrdcd);
            }
            // The trading rows are filled only when this branch exists. Inside it,
            // ExciseCustomsVAT and DutyTaxPay.ExciseCustomsVAT are read without null checks, so
            // the return must carry both whenever TradingAccountIndAS is present.
            if (!Information.IsNothing(ITR6.TradingAccountIndAS))
            {
                spr_Trading_Ind_Sheet1.Cells[2, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfGoods);
                spr_Trading_Ind_Sheet1.Cells[3, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SaleOfServices);
                // The optional list of other operating revenue lines is copied to dtPLIAS_TR_OOR,
                // one DataRow per JSON element. An empty list adds no rows, and a null list skips
                // the loop entirely.
                if (!Information.IsNothing(ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls))
                {
                    // The finally block is empty and there is no catch. An exception inside the
                    // loop, such as an ArgumentException from a column name the table lacks,
                    // therefore goes straight to the caller, and the rows added before it stay in
                    // the table. The same pattern repeats for every detail list below.
                    try
                    {
                        foreach (TradingAccountIndASJSon.OtherOperatingRevenueDtlsJson JObj in ITR6.TradingAccountIndAS.OtherOperatingRevenueDtls)
                        {
                            // NewRow gives a row with the table's schema that is not yet part of
                            // the table. The Rows.Add at the end of the loop body attaches it, so
                            // the row appears in the table only after all its columns are set.
                            DataRow R = dtPLIAS_TR_OOR.NewRow();
                            R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            R["AY"] = TPITRMod1.strAY;
                            // Description takes the Tag object of row 4, column 3, not that cell's
                            // text. Every row from this list therefore carries the same label,
                            // whatever the JSON holds.
                            R["Description"] = spr_Trading_Ind_Sheet1.Cells[4, 3].Tag;
                            R["Col1"] = JObj.OperatingRevenueName;
                            R["Col2"] = JObj.OperatingRevenueAmt;
                            // The same "ITR-6" literal is written into ITRType for every detail
                            // table filled by this method.
                            R["ITRType"] = "ITR-6";
                            dtPLIAS_TR_OOR.Rows.Add(R);
                        }
                    }
                    finally
                    {
                    }
                }
                // OperatingRevenueTotal is written after the detail loop and is taken from the
                // JSON, not summed from the Col2 values just added. If the two disagree, the sheet
                // keeps the JSON figure.
                spr_Trading_Ind_Sheet1.Cells[4, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OperatingRevenueTotal);
                spr_Trading_Ind_Sheet1.Cells[5, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.SalesGrossReceiptsTotal);
                spr_Trading_Ind_Sheet1.Cells[6, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossRcptFromProfession);
                spr_Trading_Ind_Sheet1.Cells[8, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionExciseDuty);
                spr_Trading_Ind_Sheet1.Cells[9, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.ServiceTax);
                spr_Trading_Ind_Sheet1.Cells[10, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.VATorSaleTax);
                spr_Trading_Ind_Sheet1.Cells[11, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.CentralGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[12, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.StateGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[13, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.IntegratedGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[14, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[15, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.OthDutyTaxCess);
                spr_Trading_Ind_Sheet1.Cells[16, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ExciseCustomsVAT.TotExciseCustomsVAT);
                spr_Trading_Ind_Sheet1.Cells[17, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotRevenueFrmOperations);
                spr_Trading_Ind_Sheet1.Cells[18, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.ClsngStckOfFinishedStcks);
                spr_Trading_Ind_Sheet1.Cells[19, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TardingAccTotCred);
                spr_Trading_Ind_Sheet1.Cells[20, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.OpngStckOfFinishedStcks);
                spr_Trading_Ind_Sheet1.Cells[21, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.Purchases);
                spr_Trading_Ind_Sheet1.Cells[26, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DirectExpenses);
                spr_Trading_Ind_Sheet1.Cells[23, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.CarriageInward);
                spr_Trading_Ind_Sheet1.Cells[24, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.PowerAndFuel);
                spr_Trading_Ind_Sheet1.Cells[25, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.TotOthDirectExpenses);
                // Other direct expense lines go to dtPLIAS_TR_ODE, with NatureOfDirectExpense in
                // Col1 and Amount in Col2. TotOthDirectExpenses, written to row 25 just above, is
                // the JSON's own total and is not recomputed from these lines.
                if (!Information.IsNothing(ITR6.TradingAccountIndAS.OtherDirectExpenses))
                {
                    try
                    {
                        foreach (TradingAccountIndASJSon.OtherDirectExpensesJson J in ITR6.TradingAccountIndAS.OtherDirectExpenses)
                        {
                            DataRow R = dtPLIAS_TR_ODE.NewRow();
                            R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            R["AY"] = TPITRMod1.strAY;
                            // The label comes from row 25, column 3, the same row that holds
                            // TotOthDirectExpenses in column C.
                            R["Description"] = spr_Trading_Ind_Sheet1.Cells[25, 3].Tag;
                            R["Col1"] = J.NatureOfDirectExpense;
                            R["Col2"] = J.Amount;
                            R["ITRType"] = "ITR-6";
                            dtPLIAS_TR_ODE.Rows.Add(R);
                        }
                    }
                    finally
                    {
                    }
                }
                // Rows 28 to 39 come from a second ExciseCustomsVAT object nested under
                // DutyTaxPay, separate from the one that filled rows 8 to 16. Swapping the two
                // paths would put one object's figures into the other's rows.
                spr_Trading_Ind_Sheet1.Cells[28, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CustomDuty);
                spr_Trading_Ind_Sheet1.Cells[29, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CounterVailDuty);
                spr_Trading_Ind_Sheet1.Cells[30, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.SplAddDuty);
                spr_Trading_Ind_Sheet1.Cells[31, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionExciseDuty);
                spr_Trading_Ind_Sheet1.Cells[32, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.ServiceTax);
                spr_Trading_Ind_Sheet1.Cells[33, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.VATorSaleTax);
                spr_Trading_Ind_Sheet1.Cells[34, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.CentralGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[35, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.StateGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[36, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.IntegratedGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[37, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                spr_Trading_Ind_Sheet1.Cells[38, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.OthDutyTaxCess);
                spr_Trading_Ind_Sheet1.Cells[39, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.DutyTaxPay.ExciseCustomsVAT.TotExciseCustomsVAT);
                // Rows 40 to 43 finish the trading sheet with the JSON's GoodsCostPrdcdFrmMA,
                // GrossProfitFrmBusProf and intraday figures. None of these is computed here.
                spr_Trading_Ind_Sheet1.Cells[40, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GoodsCostPrdcdFrmMA);
                spr_Trading_Ind_Sheet1.Cells[41, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.GrossProfitFrmBusProf);
                spr_Trading_Ind_Sheet1.Cells[42, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingTurnOver);
                spr_Trading_Ind_Sheet1.Cells[43, C].Text = Conversions.ToString(ITR6.TradingAccountIndAS.IntradayTradingIncome);
            }
            // PARTA_PLIndAS, CreditsToPL with OthIncome, and DebitsToPL with DebitPlAcnt,
            // EmployeeComp, Insurances, TaxProvAppr and the other nested objects are read without
            // null checks, so the return must contain them. A missing one throws
            // NullReferenceException here, after the manufacturing and trading sheets are already
            // filled.
            sprIndPL_Sheet1.Cells[0, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.GrossProfitTrnsfFrmTrdAcc);
            sprIndPL_Sheet1.Cells[2, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.RentInc);
            sprIndPL_Sheet1.Cells[3, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Comissions);
            sprIndPL_Sheet1.Cells[4, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.Dividends);
            sprIndPL_Sheet1.Cells[5, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.InterestInc);
            sprIndPL_Sheet1.Cells[6, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnSaleFixedAsset);
            sprIndPL_Sheet1.Cells[7, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnInvChrSTT);
            sprIndPL_Sheet1.Cells[8, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnOthInv);
            sprIndPL_Sheet1.Cells[9, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCurrFluct);
            sprIndPL_Sheet1.Cells[10, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnCnvInvntryToCapAsst);
            sprIndPL_Sheet1.Cells[11, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.ProfitOnAgriIncome);
            // Other income detail lines are copied to dtPLIAS_AOI using OthersDesc and
            // OthersAmount. Their Tag comes from row 12, column 2, the row whose column C receives
            // MiscOthIncome once the loop ends.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls))
            {
                try
                {
                    foreach (Othincome1JSon.OtherIncDtlsJson JObj in ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.OtherIncDtls)
                    {
                        DataRow R = dtPLIAS_AOI.NewRow();
                        R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        R["AY"] = TPITRMod1.strAY;
                        R["Description"] = sprIndPL_Sheet1.Cells[12, 2].Tag;
                        R["Col1"] = JObj.OthersDesc;
                        R["Col2"] = JObj.OthersAmount;
                        R["ITRType"] = "ITR-6";
                        dtPLIAS_AOI.Rows.Add(R);
                    }
                }
                finally
                {
                }
            }
            // Should be written after the OtherIncDtls
            sprIndPL_Sheet1.Cells[12, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.MiscOthIncome);
            // TotOthIncome and TotCreditsToPL are the return's own totals, copied rather than
            // recomputed from rows 0 to 12.
            sprIndPL_Sheet1.Cells[13, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.OthIncome.TotOthIncome);
            sprIndPL_Sheet1.Cells[14, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.CreditsToPL.TotCreditsToPL);
            sprIndPL_Sheet1.Cells[15, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Freight);
            sprIndPL_Sheet1.Cells[16, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConsumptionOfStores);
            sprIndPL_Sheet1.Cells[17, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PowerFuel);
            sprIndPL_Sheet1.Cells[18, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RentExpdr);
            sprIndPL_Sheet1.Cells[19, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairsBldg);
            sprIndPL_Sheet1.Cells[20, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RepairMach);
            // Row 21 is skipped. The EmployeeComp figures fill rows 22 to 32, ending with the
            // JSON's TotEmployeeComp.
            sprIndPL_Sheet1.Cells[22, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.SalsWages);
            sprIndPL_Sheet1.Cells[23, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.Bonus);
            sprIndPL_Sheet1.Cells[24, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.MedExpReimb);
            sprIndPL_Sheet1.Cells[25, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveEncash);
            sprIndPL_Sheet1.Cells[26, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.LeaveTravelBenft);
            sprIndPL_Sheet1.Cells[27, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToSuperAnnFund);
            sprIndPL_Sheet1.Cells[28, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToPF);
            sprIndPL_Sheet1.Cells[29, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToGratFund);
            sprIndPL_Sheet1.Cells[30, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.ContToOthFund);
            sprIndPL_Sheet1.Cells[31, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.OthEmpBenftExpdr);
            sprIndPL_Sheet1.Cells[32, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.TotEmployeeComp);
            // Row 33 is filled only when cboIAS shows exactly "Yes". CompareString with false as
            // its TextCompare argument does a binary, case-sensitive comparison, so "yes" or "YES"
            // leaves row 33 untouched.
            if (Operators.CompareString(cboIAS.Text, "Yes", false) == 0)
            {
                // The JSON flag maps "Y" to "Yes" and "N" to "No". Any other value, including
                // lower-case letters or null, leaves whatever text row 33 already had.
                if (Operators.CompareString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "Y", false) == 0)
                {
                    sprIndPL_Sheet1.Cells[33, C].Text = "Yes";
                }
                else if (Operators.CompareString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AnyCompPaidToNonRes, "N", false) == 0)
                {
                    sprIndPL_Sheet1.Cells[33, C].Text = "No";
                }
            }
            // AmtPaidToNonRes is written whatever cboIAS shows, unlike the flag above.
            sprIndPL_Sheet1.Cells[34, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.EmployeeComp.AmtPaidToNonRes);
            sprIndPL_Sheet1.Cells[36, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.MedInsur);
            sprIndPL_Sheet1.Cells[37, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.LifeInsur);
            sprIndPL_Sheet1.Cells[38, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.KeyManInsur);
            sprIndPL_Sheet1.Cells[39, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.OthInsur);
            sprIndPL_Sheet1.Cells[40, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Insurances.TotInsurances);
            sprIndPL_Sheet1.Cells[41, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.StaffWelfareExp);
            sprIndPL_Sheet1.Cells[42, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Entertainment);
            sprIndPL_Sheet1.Cells[43, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Hospitality);
            sprIndPL_Sheet1.Cells[44, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Conference);
            sprIndPL_Sheet1.Cells[45, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.SalePromoExp);
            sprIndPL_Sheet1.Cells[46, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Advertisement);
            // CommissionExpdrDtls, RoyalityDtls and ProfessionalConstDtls each fill three rows:
            // NonResOtherCompany, Others and the JSON's Total. Each group has one row left
            // unwritten before it (47, 51 and 55).
            sprIndPL_Sheet1.Cells[48, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[49, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Others);
            sprIndPL_Sheet1.Cells[50, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.CommissionExpdrDtls.Total);
            sprIndPL_Sheet1.Cells[52, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[53, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Others);
            sprIndPL_Sheet1.Cells[54, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RoyalityDtls.Total);
            sprIndPL_Sheet1.Cells[56, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[57, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Others);
            sprIndPL_Sheet1.Cells[58, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProfessionalConstDtls.Total);
            sprIndPL_Sheet1.Cells[59, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.HotelBoardLodge);
            sprIndPL_Sheet1.Cells[60, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TravelExp);
            sprIndPL_Sheet1.Cells[61, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ForeignTravelExp);
            sprIndPL_Sheet1.Cells[62, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ConveyanceExp);
            sprIndPL_Sheet1.Cells[63, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.TelephoneExp);
            sprIndPL_Sheet1.Cells[64, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.GuestHouseExp);
            sprIndPL_Sheet1.Cells[65, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ClubExp);
            sprIndPL_Sheet1.Cells[66, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.FestivalCelebExp);
            sprIndPL_Sheet1.Cells[67, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Scholarship);
            sprIndPL_Sheet1.Cells[68, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Gift);
            sprIndPL_Sheet1.Cells[69, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.Donation);
            // Rows 71 to 80 come from RatesTaxesPays.ExciseCustomsVAT, a third object with that
            // name. This one also supplies Cess, at row 74, which the two trading-sheet reads
            // above do not use.
            sprIndPL_Sheet1.Cells[71, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionExciseDuty);
            sprIndPL_Sheet1.Cells[72, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.ServiceTax);
            sprIndPL_Sheet1.Cells[73, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.VATorSaleTax);
            sprIndPL_Sheet1.Cells[74, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.Cess);
            sprIndPL_Sheet1.Cells[75, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.CentralGoodServiceTax);
            sprIndPL_Sheet1.Cells[76, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.StateGoodServiceTax);
            sprIndPL_Sheet1.Cells[77, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.IntegratedGoodServiceTax);
            sprIndPL_Sheet1.Cells[78, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.UnionTerrGoodServiceTax);
            sprIndPL_Sheet1.Cells[79, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.OthDutyTaxCess);
            sprIndPL_Sheet1.Cells[80, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.RatesTaxesPays.ExciseCustomsVAT.TotExciseCustomsVAT);
            sprIndPL_Sheet1.Cells[81, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.AuditFee);
            // Other expense lines go to dtPLIAS_OthEx. Unlike the other detail tables, its
            // Description Tag is read from column 1 of row 82 rather than column 2 or 3.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls))
            {
                try
                {
                    foreach (Debitplacnt1JSon.OtherExpensesDtlsJson JObj in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpensesDtls)
                    {
                        DataRow R = dtPLIAS_OthEx.NewRow();
                        R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        R["AY"] = TPITRMod1.strAY;
                        R["Description"] = sprIndPL_Sheet1.Cells[82, 1].Tag;
                        R["Col1"] = JObj.ExpenseNature;
                        R["Col2"] = JObj.Amount;
                        R["ITRType"] = "ITR-6";
                        dtPLIAS_OthEx.Rows.Add(R);
                    }
                }
                finally
                {
                }
            }
            // OtherExpenses is written after the loop and is the JSON's figure, not the sum of the
            // Amount values just copied.
            sprIndPL_Sheet1.Cells[82, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OtherExpenses);
            // Row 83 is zeroed before the bad-debt loop because the loop adds each amount to the
            // cell's current value. Without this reset, a repeated import or a value typed earlier
            // would be added into the new total. The reset runs even when BadDebtDtls is null, so
            // row 83 then shows 0.
            sprIndPL_Sheet1.Cells[83, C].Value = 0;
            // The whole bad-debt group, including rows 85 and 86, is written only when BadDebtDtls
            // exists. Each of its two lists is then checked for null separately.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls))
            {
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls))
                {
                    try
                    {
                        foreach (Baddebtdtls1JSon.BadDebtAmtDtlsJson JObj in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebtAmtDtls)
                        {
                            DataRow R = dtPLIAS_BadD.NewRow();
                            R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            R["AY"] = TPITRMod1.strAY;
                            R["Description"] = sprIndPL_Sheet1.Cells[83, 2].Tag;
                            R["Col1"] = JObj.PAN;
                            R["Col2"] = JObj.Amount;
                            // Row 83's total is built by reading the cell, adding Val of this
                            // Amount and writing the result back. Val keeps a leading number and
                            // turns text without one into 0. Amounts 1000 and 2500 give 0 + 1000 =
                            // 1000, then 1000 + 2500 = 3500.
                            sprIndPL_Sheet1.Cells[83, C].Value = Conversion.Val(sprIndPL_Sheet1.Cells[83, C].Value) + Conversion.Val(JObj.Amount);
                            R["ITRType"] = "ITR-6";
                            dtPLIAS_BadD.Rows.Add(R);
                        }
                    }
                    finally
                    {
                    }
                }
                // Bad-debt lines listed without a PAN go to dtPLIAS_OthBadD using ten columns: the
                // name, five address parts, the state and country names, the postal code and the
                // amount.
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl))
                {
                    try
                    {
                        foreach (Baddebtdtls1JSon.OthersPANNotAvlblDtlJson JObj in ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersPANNotAvlblDtl)
                        {
                            DataRow R = dtPLIAS_OthBadD.NewRow();
                            R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            R["AY"] = TPITRMod1.strAY;
                            R["Description"] = sprIndPL_Sheet1.Cells[84, 2].Tag;
                            R["Col1"] = JObj.Name;
                            R["Col2"] = JObj.FlatDoorBlockNumber;
                            R["Col3"] = JObj.PremisesBuildingName;
                            R["Col4"] = JObj.RoadStreetPostOffice;
                            R["Col5"] = JObj.AreaLocality;
                            R["Col6"] = JObj.TownCityDistrict;
                            // The state and country are stored as whatever TPITRMod1.DecodeState
                            // and GetCountryName return for the JSON codes, not as the raw codes.
                            R["Col7"] = TPITRMod1.DecodeState(JObj.StateCode);
                            R["Col8"] = TPITRMod1.GetCountryName(JObj.CountryCode);
                            R["Col9"] = JObj.PinCode;
                            // When PinCode is empty, non-numeric or zero, Val returns 0 and Col9
                            // is overwritten with ZipCode. A PinCode such as "123456" keeps its
                            // value.
                            if (Conversion.Val(JObj.PinCode) == 0.0d)
                            {
                                R["Col9"] = JObj.ZipCode;
                            }
                            R["Col10"] = JObj.Amount;
                            // Row 84 is summed the same way as row 83 but written through Text.
                            // This method sets no starting value for row 84 first, so the sum
                            // builds on whatever the cell holds when the loop begins. For a cell
                            // whose Val is 0 and amounts of 700 and 300, it ends at 1000.
                            sprIndPL_Sheet1.Cells[84, C].Text = Conversions.ToString(Conversion.Val(sprIndPL_Sheet1.Cells[84, C].Value) + Conversion.Val(JObj.Amount));
                            R["ITRType"] = "ITR-6";
                            dtPLIAS_OthBadD.Rows.Add(R);
                        }
                    }
                    finally
                    {
                    }
                }
                // OthersAmtLt1Lakh and BadDebt are copied from the JSON. BadDebt is not compared
                // with the running totals in rows 83 and 84.
                sprIndPL_Sheet1.Cells[85, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.OthersAmtLt1Lakh);
                sprIndPL_Sheet1.Cells[86, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.BadDebtDtls.BadDebt);
            }
            // From here on, the rows are written whether or not BadDebtDtls was present.
            sprIndPL_Sheet1.Cells[87, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.ProvForBadDoubtDebt);
            sprIndPL_Sheet1.Cells[88, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.OthProvisionsExpdr);
            // PBIDTA, like PBT at row 95 and ProfitAfterTax at row 98, is taken from the JSON
            // rather than derived from the rows above it.
            sprIndPL_Sheet1.Cells[89, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBIDTA);
            sprIndPL_Sheet1.Cells[91, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.NonResOtherCompany);
            sprIndPL_Sheet1.Cells[92, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.Others);
            sprIndPL_Sheet1.Cells[93, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.InterestExpdrtDtls.InterestExpdr);
            sprIndPL_Sheet1.Cells[94, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.DepreciationAmort);
            sprIndPL_Sheet1.Cells[95, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.DebitPlAcnt.PBT);
            sprIndPL_Sheet1.Cells[96, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvForCurrTax);
            sprIndPL_Sheet1.Cells[97, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProvDefTax);
            sprIndPL_Sheet1.Cells[98, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.ProfitAfterTax);
            sprIndPL_Sheet1.Cells[99, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.BalBFPrevYr);
            sprIndPL_Sheet1.Cells[100, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.AmtAvlAppr);
            // The appropriation rows are set through Value with Conversion.Val, so each cell
            // receives a Double. For example "1500" becomes 1500.0, and text with no leading
            // number becomes 0. Most rows above receive strings through Text instead.
            sprIndPL_Sheet1.Cells[102, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TrfToReserves);
            sprIndPL_Sheet1.Cells[103, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.ProposedDividend);
            sprIndPL_Sheet1.Cells[104, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TaxOnDividend);
            sprIndPL_Sheet1.Cells[105, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AppropriationsCSR);
            sprIndPL_Sheet1.Cells[106, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.AnyOtherAppr);
            sprIndPL_Sheet1.Cells[107, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.Appropriations.TotAppropriations);
            sprIndPL_Sheet1.Cells[108, C].Text = Conversions.ToString(ITR6.PARTA_PLIndAS.DebitsToPL.TaxProvAppr.PartnerAccBalTrf);
            // Rows 110 to 126 are written only when OtherComprnsvInc exists. Its
            // ItemsNotReclsfdPnL and ItemsReclsfdPnL children are not checked, so both must be
            // present along with it.
            if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc))
            {
                // Rows 110 to 117 and row 119 take the JSON property values directly as Value,
                // with no conversion, so each cell gets whatever type the property holds. Rows 120
                // to 126 go through Val instead.
                sprIndPL_Sheet1.Cells[110, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ChangesInSurplus;
                sprIndPL_Sheet1.Cells[111, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ReMesDefinedBenftPlans;
                sprIndPL_Sheet1.Cells[112, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.EquityOCI;
                sprIndPL_Sheet1.Cells[113, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.FairValFVTPl;
                sprIndPL_Sheet1.Cells[114, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.ShareOfOtherComprInc;
                // ItemsNotReclsfdPnL detail lines go to dtPLIAS_ItemsNotRecls, labelled with the
                // Tag of row 115, column 2, the row that receives OthersTotal after the loop.
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls))
                {
                    try
                    {
                        foreach (ItemsNotReclsfdPnLJSon.OtherIncDtlsJson JObj in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OtherIncDtls)
                        {
                            DataRow R = dtPLIAS_ItemsNotRecls.NewRow();
                            R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            R["AY"] = TPITRMod1.strAY;
                            R["Description"] = sprIndPL_Sheet1.Cells[115, 2].Tag;
                            R["Col1"] = JObj.OthersDesc;
                            R["Col2"] = JObj.OthersAmount;
                            R["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsNotRecls.Rows.Add(R);
                        }
                    }
                    finally
                    {
                    }
                }
                // OthersTotal is the JSON's own figure; the loop above does not add up the
                // OthersAmount values.
                sprIndPL_Sheet1.Cells[115, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.OthersTotal;
                sprIndPL_Sheet1.Cells[116, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.IncomeTaxNotPnL;
                sprIndPL_Sheet1.Cells[117, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsNotReclsfdPnL.TotalNotPnL;
                // Row 118 is not written; the reclassified group starts at row 119.
                sprIndPL_Sheet1.Cells[119, C].Value = ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ExchangeDiff;
                sprIndPL_Sheet1.Cells[120, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.DebtsOCI);
                sprIndPL_Sheet1.Cells[121, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.EffecPortionGainnLoss);
                sprIndPL_Sheet1.Cells[122, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.ShareOCI);
                // ItemsReclsfdPnL detail lines go to dtPLIAS_ItemsRecls with NatureOfIncome and
                // Amount, labelled from row 123, column 2.
                if (!Information.IsNothing(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls))
                {
                    try
                    {
                        foreach (ItemsReclsfdPnLJSon.OtherIncDtlsJson JObj in ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OtherIncDtls)
                        {
                            DataRow R = dtPLIAS_ItemsRecls.NewRow();
                            R["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            R["AY"] = TPITRMod1.strAY;
                            R["Description"] = sprIndPL_Sheet1.Cells[123, 2].Tag;
                            R["Col1"] = JObj.NatureOfIncome;
                            R["Col2"] = JObj.Amount;
                            R["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsRecls.Rows.Add(R);
                        }
                    }
                    finally
                    {
                    }
                }
                // Row 123 receives the JSON's OthersTotal after its detail lines, converted to a
                // Double by Val.
                sprIndPL_Sheet1.Cells[123, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.OthersTotal);
                sprIndPL_Sheet1.Cells[124, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.IncomeTaxReclsPnL);
                sprIndPL_Sheet1.Cells[125, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.ItemsReclsfdPnL.TotalPnL);
                // TotalComprIncome is the last value written. It comes from the JSON and is not
                // derived from rows 110 to 125.
                sprIndPL_Sheet1.Cells[126, C].Value = Conversion.Val(ITR6.PARTA_PLIndAS.OtherComprnsvInc.TotalComprIncome);
            }
        }
    }
}
