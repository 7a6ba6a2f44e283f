/*
 * Copies the long-term capital gains part of a parsed ITR-7 return into this form's grids, text
 * boxes and detail DataTables. ImportLTCG walks the ScheduleCG object from the top down and guards
 * each optional section with Information.IsNothing, so an absent section leaves its cells as they
 * were. For sections that come in two parts, the _BE part generally goes to column 4 of the main
 * grid and the other part to column 5, while each land or building sale gets its own column in the
 * land grid, starting at column 4. Repeating detail lists become DataRows stamped with assessee
 * number, assessment year and a description taken from a cell's Tag. The form fields i and j serve
 * as counters, and once everything is written the method calls sprLTCGLand_Change and
 * btnLTCG9_Click directly with null arguments.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the return by ref but only reads from it; all output goes to form controls and
        /// form-level DataTables. Grid cells are only ever written here, never cleared, so anything
        /// a section of the return does not supply keeps whatever value the grid already had. Some
        /// detail tables are cleared before they are filled, while dtLTCG_LandDed, dtLTCG_Land,
        /// dtLTCG_10dDed and dtLTCG_DeemedInc are only appended to, so their existing rows stay in
        /// place alongside the new ones.
        /// </summary>
        private void ImportLTCG(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Column 4 of sprLTCG_Sheet1 receives the _BE figures and the single-column sections;
            // the matching second column is written as the literal 5 throughout. If the grid
            // layout moves, both intCol and every hard-coded 5 have to change together.
            int intCol = 4;
            // With no ScheduleCG at all the method does nothing: neither the total text boxes at
            // the end nor btnLTCG9_Click are reached, because both sit inside this block.
            if (!Information.IsNothing(ITR7.ScheduleCG))
            {
                // When LongTermCapGain is missing, everything down to the total LTCG box is
                // skipped, but the overall capital gain boxes and btnLTCG9_Click at the end still
                // run.
                if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain))
                {
                    // The land and building block fills sprLTCGLand_Sheet1 one column per
                    // property, then fills the three property total boxes and runs the land grid's
                    // change handler. The handler is called even when the detail list is absent.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild))
                    {
                        //18/7/24 For Immovable property
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                        {
                            // i is a form-level field, not a local, so its value after this loop
                            // (one past the last property column used) remains visible to other
                            // code. Starting at 4 makes i - 3 a 1-based property number: the first
                            // property is 1, the property in column 6 is 3.
                            i = 4;
                            // The `as` cast yields null if SaleofLandBuildDtls is not a List of
                            // exactly this element type, and a foreach over null throws
                            // NullReferenceException. The list is therefore expected to be
                            // deserialized as that List type. The same holds for every other `as
                            // List<...>` loop in this method.
                            foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson SaleofLandBuildDtls1 in ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson>)
                            {
                                // Adds one column whenever the current property index reaches the
                                // column count and reapplies the land grid's widths through
                                // TPITRMod1.SprLandWidth. Because i grows by exactly one per
                                // property, one new column per pass is enough to keep Cells[row,
                                // i] in range. Example: a 6-column sheet with four properties
                                // grows to 7 columns then 8 for the properties at columns 6 and 7.
                                if (i >= sprLTCGLand_Sheet1.ColumnCount)
                                {
                                    SheetView sheetView1 = sprLTCGLand_Sheet1;
                                    sheetView1.ColumnCount = sheetView1.ColumnCount + 1;
                                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                                }
                                // Consideration, valuation and section 50C figures go to rows 2 to
                                // 4 and acquisition cost and its indexed value to rows 6 and 7.
                                // Row 5 is not touched by this import.
                                sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(SaleofLandBuildDtls1.FullConsideration);
                                sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(SaleofLandBuildDtls1.PropertyValuation);
                                sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(SaleofLandBuildDtls1.FullConsideration50C);
                                sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(SaleofLandBuildDtls1.AquisitCost);
                                sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(SaleofLandBuildDtls1.AquisitCostIndex);
                                dtLTCG_Improve.Clear();
                                // d2 is reset for each property and accumulates that property's
                                // indexed improvement cost. Example: entries with CostOfImpIndex
                                // 50000 and 20000 give d2 = 70000, which can then be stored in row
                                // 8 of the property's column.
                                double d1 = 0;
                                double d2 = 0;
                                if (!Information.IsNothing(SaleofLandBuildDtls1.CostOfImprovements))
                                {
                                    if (!Information.IsNothing(SaleofLandBuildDtls1.CostOfImprovements.CostOfImprovementsDtls))
                                    {
                                        foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson CostOfImprovementsDtls1 in SaleofLandBuildDtls1.CostOfImprovements.CostOfImprovementsDtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>)
                                        {
                                            // Each improvement entry becomes one row. Col1 holds
                                            // the property number i - 3 so rows can be matched
                                            // back to their grid column (for i = 5, Col1 is 2),
                                            // Col2 the cost, Col3 the date and Col4 the indexed
                                            // cost. Description comes from the Tag of the row 8
                                            // label cell in column 3.
                                            DataRow r1 = dtLTCG_Improve.NewRow();
                                            r1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            r1["AY"] = TPITRMod1.strAY;
                                            r1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, 3].Tag);
                                            r1["Col1"] = i - 3;
                                            r1["Col2"] = CostOfImprovementsDtls1.ImproveCost;
                                            d1 = d1 + CostOfImprovementsDtls1.ImproveCost;
                                            r1["Col3"] = CostOfImprovementsDtls1.ImproveDate;
                                            r1["Col4"] = CostOfImprovementsDtls1.CostOfImpIndex;
                                            d2 = d2 + CostOfImprovementsDtls1.CostOfImpIndex;
                                            r1["ITRType"] = "ITR-" + "7";
                                            dtLTCG_Improve.Rows.Add(r1);
                                        }
                                    }
                                    //18/7/2024 New Column added 
                                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                                    {
                                        if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                        {
                                            sprLTCGLand_Sheet1.Cells[8, i].Value = d2;
                                        }
                                        else
                                        {
                                            sprLTCGLand_Sheet1.Cells[8, i].Value = d2;
                                        }
                                    }
                                }
                                // Transfer expenses, total deduction and balance go to rows 9 to
                                // 11. These are written for every property, whether or not it has
                                // improvement entries.
                                sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(SaleofLandBuildDtls1.ExpOnTrans);
                                sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(SaleofLandBuildDtls1.TotalDedn);
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(SaleofLandBuildDtls1.Balance);
                                // Dates are written only when Information.IsDate accepts them, and
                                // they are reformatted as dd/MM/yyyy. A missing or unparseable
                                // purchase or sale date leaves rows 15 and 16 unchanged. Example:
                                // a parseable value for 5 March 2024 is shown as 05/03/2024.
                                if (Information.IsDate(SaleofLandBuildDtls1.DateofPurchase))
                                {
                                    sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format((object)Conversions.ToDate(SaleofLandBuildDtls1.DateofPurchase), "dd/MM/yyyy");
                                }
                                if (Information.IsDate(SaleofLandBuildDtls1.DateofSale))
                                {
                                    sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format((object)Conversions.ToDate(SaleofLandBuildDtls1.DateofSale), "dd/MM/yyyy");
                                }
                                // Section 54 style exemption entries for this property are
                                // appended to dtLTCG_LandDed. Col1 holds the property number, Col2
                                // the section code and Col3 the amount. The description comes from
                                // the Tag of this property's own row 12 cell.
                                if (!Information.IsNothing(SaleofLandBuildDtls1.ExemptionOrDednUs54))
                                {
                                    if (!Information.IsNothing(SaleofLandBuildDtls1.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                    {
                                        foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54Dtls1 in SaleofLandBuildDtls1.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson>)
                                        {
                                            DataRow r1 = dtLTCG_LandDed.NewRow();
                                            r1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            r1["AY"] = TPITRMod1.strAY;
                                            r1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Tag);
                                            r1["Col1"] = i - 3;
                                            r1["Col2"] = ExemptionOrDednUs54Dtls1.ExemptionSecCode;
                                            r1["Col3"] = ExemptionOrDednUs54Dtls1.ExemptionAmount;
                                            r1["ITRType"] = "ITR-" + "7";
                                            dtLTCG_LandDed.Rows.Add(r1);
                                        }
                                    }
                                    // Row 12 becomes a button cell whose caption reflects the
                                    // grand total. When Conversion.Val of the total is 0 the
                                    // caption reads Details; otherwise it shows the number itself.
                                    // The numeric total is stored as the cell value as well.
                                    // Example: a total of 25000 gives caption 25000 and value
                                    // 25000, while 0 gives caption Details and value 0.
                                    ButtonCellType btnCellDtl = new ButtonCellType();
                                    if (Conversion.Val(SaleofLandBuildDtls1.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                                    {
                                        btnCellDtl.Text = "Details";
                                    }
                                    else
                                    {
                                        btnCellDtl.Text = Conversions.ToString(Conversion.Val(SaleofLandBuildDtls1.ExemptionOrDednUs54.ExemptionGrandTotal));
                                    }
                                    sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(SaleofLandBuildDtls1.ExemptionOrDednUs54.ExemptionGrandTotal);
                                    sprLTCGLand_Sheet1.Cells[12, i].CellType = btnCellDtl;
                                }
                                // Row 13 holds the capital gain for this property. It is written
                                // after the exemption data, but it comes straight from the return
                                // rather than being computed from the rows above.
                                sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(SaleofLandBuildDtls1.CapgainonAssets);
                                //18/7/24
                                if (!Information.IsNothing(SaleofLandBuildDtls1.TrnsfImmblPrprty))
                                {
                                    if (!Information.IsNothing(SaleofLandBuildDtls1.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                                    {
                                        foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtls1 in SaleofLandBuildDtls1.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>)
                                        {
                                            DataRow r1 = dtLTCG_Land.NewRow();
                                            r1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            r1["AY"] = TPITRMod1.strAY;
                                            r1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Tag);
                                            r1["Col1"] = i - 3;
                                            r1["Col2"] = TrnsfImmblPrprtyDtls1.NameOfBuyer;
                                            r1["Col3"] = TrnsfImmblPrprtyDtls1.PANofBuyer;
                                            r1["Col4"] = TrnsfImmblPrprtyDtls1.AaadhaarOfBuyer;
                                            r1["Col5"] = TrnsfImmblPrprtyDtls1.PercentageShare;
                                            r1["Col6"] = TrnsfImmblPrprtyDtls1.Amount;
                                            r1["Col7"] = TrnsfImmblPrprtyDtls1.AddressOfProperty;
                                            r1["Col8"] = TrnsfImmblPrprtyDtls1.PinCode;
                                            r1["Col9"] = TPITRMod1.DecodeState(TrnsfImmblPrprtyDtls1.StateCode);
                                            r1["ITRType"] = "ITR-" + "7";
                                            dtLTCG_Land.Rows.Add(r1);
                                        }
                                    }
                                }
                                // The checked increment throws OverflowException instead of
                                // wrapping if i ever reached int.MaxValue. Advancing i only here
                                // keeps one column per property.
                                i = checked(i + 1);
                            }
                        }
                        // Conversion.Val turns each total into a Double before display, so the box
                        // shows a plain number. These three boxes are filled whenever
                        // SaleofLandBuild exists, even if its detail list is absent.
                        txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
                        txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE));
                        txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE));
                        // Runs the land grid's change handler directly with null sender and
                        // arguments after all land columns are filled. Whatever that handler does,
                        // it must accept nulls when called this way.
                        sprLTCGLand_Change(null, null);
                    }
                    // Slump sale figures fill rows 1 to 5 of the main grid. The _BE part goes to
                    // column intCol, and the part without a suffix goes to column 5.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls))
                    {
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE))
                        {
                            sprLTCG_Sheet1.Cells[1, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration);
                            sprLTCG_Sheet1.Cells[2, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision);
                            sprLTCG_Sheet1.Cells[3, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance);
                            sprLTCG_Sheet1.Cells[4, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54);
                            sprLTCG_Sheet1.Cells[5, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE);
                            //18/7/24
                            dtLTCG_2a.Clear();
                            // A detail row with the two FMV values in Col1 and Col2 is added only
                            // when FullConsideration is not null. Its description comes from the
                            // Tag of row 1, column 2 of the main grid.
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration))
                            {
                                DataRow LTCG_2a1 = dtLTCG_2a.NewRow();
                                LTCG_2a1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                LTCG_2a1["AY"] = TPITRMod1.strAY;
                                LTCG_2a1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
                                LTCG_2a1["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii;
                                LTCG_2a1["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii;
                                LTCG_2a1["ITRType"] = "ITR-" + "7";
                                dtLTCG_2a.Rows.Add(LTCG_2a1);
                            }
                        }
                        // This part writes rows 1 to 5 of column 5. It also clears dtLTCG_2a
                        // before adding its own row, so when both parts are present the table ends
                        // up holding only this part's row.
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg))
                        {
                            sprLTCG_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
                            sprLTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
                            sprLTCG_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
                            sprLTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
                            sprLTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);
                            //18/7/24
                            dtLTCG_2a.Clear();
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration))
                            {
                                DataRow LTCG_2a1 = dtLTCG_2a.NewRow();
                                LTCG_2a1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                LTCG_2a1["AY"] = TPITRMod1.strAY;
                                LTCG_2a1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
                                LTCG_2a1["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
                                LTCG_2a1["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
                                LTCG_2a1["ITRType"] = "ITR-" + "7";
                                dtLTCG_2a.Rows.Add(LTCG_2a1);
                            }
                        }
                    }
                    // Bond and debenture sales use only column intCol. Consideration goes to row
                    // 7, the section 48 deductions to rows 9 to 12 when present, and the balance
                    // to row 13. Row 8 is not written.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr))
                    {
                        sprLTCG_Sheet1.Cells[7, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48))
                        {
                            sprLTCG_Sheet1.Cells[9, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[10, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[11, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[12, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[13, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
                    }
                    // Proviso 112 data fills rows 17 to 30. The _BE part supplies indexed and
                    // non-indexed costs, figures for excess and the tax amounts, while the part
                    // without a suffix supplies a shorter set.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable))
                    {
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE))
                        //18/7/24
                        {
                            // For the _BE part, consideration goes to row 17. Rows 19 to 30 are
                            // filled only when DeductSec48 is present. Those rows interleave
                            // indexed and plain costs and include capital gain, tax and excess tax
                            // figures.
                            sprLTCG_Sheet1.Cells[17, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration);
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48))
                            {
                                sprLTCG_Sheet1.Cells[19, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
                                sprLTCG_Sheet1.Cells[20, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[21, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
                                sprLTCG_Sheet1.Cells[22, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[23, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[24, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
                                sprLTCG_Sheet1.Cells[25, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
                                sprLTCG_Sheet1.Cells[26, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets);
                                sprLTCG_Sheet1.Cells[27, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
                                sprLTCG_Sheet1.Cells[28, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10);
                                sprLTCG_Sheet1.Cells[29, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20);
                                sprLTCG_Sheet1.Cells[30, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax);
                            }
                        }
                        // For the part without a suffix, column 5 receives only rows 17, 20, 22,
                        // 23, 24 and 26, and its BalanceCG is shown in the capital gain row 26.
                        // Rows 19, 21, 25 and 27 to 30 of column 5 are never written by this
                        // import.
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls))
                        {
                            sprLTCG_Sheet1.Cells[17, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48))
                            {
                                sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                            }
                            sprLTCG_Sheet1.Cells[26, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                            //18/7/24
                        }
                    }
                    // Both the BE and AE capital gain figures for equity shares under 112A go to
                    // column intCol, on rows 33 and 34, instead of being split across columns 4
                    // and 5.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A))
                    {
                        sprLTCG_Sheet1.Cells[33, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
                        sprLTCG_Sheet1.Cells[34, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
                    }
                    // Four NRI proviso figures go to rows 36 to 39 of column intCol. These are the
                    // balance, a list total and the BE and AE amounts.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
                    {
                        sprLTCG_Sheet1.Cells[36, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                        sprLTCG_Sheet1.Cells[37, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb);
                        sprLTCG_Sheet1.Cells[38, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE);
                        sprLTCG_Sheet1.Cells[39, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE);
                    }
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
                    {
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls))
                        {
                            // Every entry writes the same cells, so when the list has several
                            // entries the grid shows only the last one. Each entry's _BE and _AE
                            // objects are read without a null check, so both are expected to be
                            // present. Either one missing raises NullReferenceException.
                            foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson NRIOnSec112and115Dtls1 in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson>)
                            {
                                // The section code is copied into row 40 of both columns, so both
                                // halves of the NRI block show the same section.
                                sprLTCG_Sheet1.Cells[40, intCol].Text = NRIOnSec112and115Dtls1.SectionCode;
                                sprLTCG_Sheet1.Cells[40, 5].Text = NRIOnSec112and115Dtls1.SectionCode;
                                sprLTCG_Sheet1.Cells[42, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
                                sprLTCG_Sheet1.Cells[43, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
                                sprLTCG_Sheet1.Cells[44, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
                                sprLTCG_Sheet1.Cells[45, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
                                sprLTCG_Sheet1.Cells[46, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullConsideration);
                                if (!Information.IsNothing(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48))
                                {
                                    sprLTCG_Sheet1.Cells[48, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[49, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[50, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[51, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
                                }
                                sprLTCG_Sheet1.Cells[53, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.BalanceCG);
                                // AE figures go to rows 42 to 46 of column 5, and their section 48
                                // deductions go to rows 48 to 51 when present. This mirrors the BE
                                // layout in column intCol.
                                sprLTCG_Sheet1.Cells[42, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
                                sprLTCG_Sheet1.Cells[43, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
                                sprLTCG_Sheet1.Cells[44, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
                                sprLTCG_Sheet1.Cells[45, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
                                sprLTCG_Sheet1.Cells[46, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullConsideration);
                                if (!Information.IsNothing(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48))
                                {
                                    sprLTCG_Sheet1.Cells[48, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[49, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[50, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[51, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
                                }
                                // The AE balance is placed in row 54 of column intCol, not column
                                // 5. The BE balance stays in row 53, so the two balances sit one
                                // above the other in column 4.
                                if (!Information.IsNothing(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.BalanceCG))
                                {
                                    sprLTCG_Sheet1.Cells[54, intCol].Text = Conversions.ToString(NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.BalanceCG);
                                }
                            }
                        }
                        // This block runs after the 112/115 loop above and writes the same rows 40
                        // to 51 of column intCol. A matching entry here therefore replaces what
                        // that loop left in those cells.
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls))
                        {
                            foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson NRIOnSec115ADDtls in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson>)
                            {
                                // Only entries whose section code equals 5ADiii exactly are used;
                                // the comparison is binary and so case-sensitive. Other entries
                                // are skipped. Several matches overwrite one another, and the last
                                // one wins. DeductSec48 is read without a null check here.
                                if (Operators.CompareString(NRIOnSec115ADDtls.SectionCode, "5ADiii", false) == 0)
                                {
                                    sprLTCG_Sheet1.Cells[40, intCol].Text = NRIOnSec115ADDtls.SectionCode;
                                    sprLTCG_Sheet1.Cells[40, 5].Text = NRIOnSec115ADDtls.SectionCode;
                                    sprLTCG_Sheet1.Cells[42, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.FullValueConsdRecvUnqshr);
                                    sprLTCG_Sheet1.Cells[43, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.FairMrktValueUnqshr);
                                    sprLTCG_Sheet1.Cells[44, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.FullValueConsdSec50CA);
                                    sprLTCG_Sheet1.Cells[45, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.FullValueConsdOthUnqshr);
                                    sprLTCG_Sheet1.Cells[46, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.FullConsideration);
                                    sprLTCG_Sheet1.Cells[48, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[49, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[50, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[51, intCol].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.TotalDedn);
                                    // The balance is stored as a cell Value in row 55 rather than
                                    // as Text, separate from the rows 53 and 54 used by the
                                    // previous block.
                                    sprLTCG_Sheet1.Cells[55, intCol].Value = NRIOnSec115ADDtls.BalanceCG;
                                }
                            }
                        }
                    }
                    // NRI equity share data under 112A fills rows 57 to 59 of column intCol with
                    // the amount and its BE and AE capital gain.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
                    {
                        sprLTCG_Sheet1.Cells[57, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.NRISaleOfEquityShareUs112AAmt);
                        sprLTCG_Sheet1.Cells[58, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
                        sprLTCG_Sheet1.Cells[59, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
                    }
                    // Sale of other assets fills rows 62 to 74, _BE part in column intCol and the
                    // part without a suffix in column 5. Both parts share the same row layout,
                    // including the exemption total in row 73.
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls))
                    {
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE))
                        {
                            sprLTCG_Sheet1.Cells[62, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[63, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[64, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[65, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[66, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration);
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48))
                            {
                                sprLTCG_Sheet1.Cells[68, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[69, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[70, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[71, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn);
                            }
                            sprLTCG_Sheet1.Cells[72, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG);
                            // Exemption entries are appended to dtLTCG_10dDed with section code in
                            // Col1 and amount in Col2. This table has no property number column.
                            // The table is not cleared here, so entries from both parts end up in
                            // it together.
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54))
                            {
                                if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                {
                                    foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54Dtls1 in ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>)
                                    {
                                        DataRow r1 = dtLTCG_10dDed.NewRow();
                                        r1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        r1["AY"] = TPITRMod1.strAY;
                                        r1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[73, 3].Tag);
                                        r1["Col1"] = ExemptionOrDednUs54Dtls1.ExemptionSecCode;
                                        r1["Col2"] = ExemptionOrDednUs54Dtls1.ExemptionAmount;
                                        r1["ITRType"] = "ITR-" + "7";
                                        dtLTCG_10dDed.Rows.Add(r1);
                                    }
                                }
                                // Row 73 shows the grand total reported in the return. It is not
                                // summed from the detail rows just added, so the two can differ if
                                // the return's figures disagree.
                                sprLTCG_Sheet1.Cells[73, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal);
                            }
                            sprLTCG_Sheet1.Cells[74, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets);
                        }
                        // The part without a suffix mirrors the _BE layout in column 5:
                        // consideration in rows 62 to 66, deductions in 68 to 71, balance in 72,
                        // exemption total in 73 and capital gain in 74.
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA))
                        {
                            sprLTCG_Sheet1.Cells[62, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[63, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[64, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[65, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[66, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48))
                            {
                                sprLTCG_Sheet1.Cells[68, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[69, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[70, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[71, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
                            }
                            sprLTCG_Sheet1.Cells[72, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
                            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54))
                            {
                                if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                {
                                    foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54Dtls1 in ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson>)
                                    {
                                        DataRow r1 = dtLTCG_10dDed.NewRow();
                                        r1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        r1["AY"] = TPITRMod1.strAY;
                                        r1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[73, 3].Tag);
                                        r1["Col1"] = ExemptionOrDednUs54Dtls1.ExemptionSecCode;
                                        r1["Col2"] = ExemptionOrDednUs54Dtls1.ExemptionAmount;
                                        r1["ITRType"] = "ITR-" + "5";
                                        dtLTCG_10dDed.Rows.Add(r1);
                                    }
                                }
                                sprLTCG_Sheet1.Cells[73, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                            }
                            sprLTCG_Sheet1.Cells[74, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
                        }
                    }
                    // The flag is matched exactly and case-sensitively. Y shows as Yes and No
                    // shows as No. Any other value, null included, sets the cell to an empty
                    // string.
                    string strCondition = ITR7.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag;
                    if (Operators.CompareString(strCondition, "Y", false) == 0)
                    {
                        sprLTCG_Sheet1.Cells[75, intCol].Text = "Yes";
                    }
                    else if (Operators.CompareString(strCondition, "No", false) == 0)
                    {
                        sprLTCG_Sheet1.Cells[75, intCol].Text = "No";
                    }
                    else
                    {
                        sprLTCG_Sheet1.Cells[75, intCol].Text = "";
                    }
                    // d3 and d4 split unutilized amounts by whether DateofWithdrawalBE is Y.
                    // Example: entries (Y, 1000), (N, 400) and (Y, 250) give d3 = 1250 in column
                    // intCol and d4 = 400 in column 5 of row 76.
                    double d3 = 0;
                    double d4 = 0;
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg))
                    {
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
                        {
                            foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson UnutilizedCgPrvYrDtls1 in ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>)
                            {
                                DataRow r1 = dtLTCG_DeemedInc.NewRow();
                                r1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r1["AY"] = TPITRMod1.strAY;
                                // Each entry becomes a dtLTCG_DeemedInc row holding the transfer
                                // year, section, acquisition year, utilized and unutilized
                                // amounts. Its description is the Tag of row 76 in column intCol.
                                r1["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[76, intCol].Tag);
                                r1["Col1"] = UnutilizedCgPrvYrDtls1.PrvYrInWhichAsstTrnsfrd;
                                r1["Col2"] = UnutilizedCgPrvYrDtls1.SectionClmd;
                                r1["Col3"] = UnutilizedCgPrvYrDtls1.YrInWhichAssetAcq;
                                r1["Col4"] = UnutilizedCgPrvYrDtls1.AmtUtilized;
                                r1["Col5"] = UnutilizedCgPrvYrDtls1.AmtUnutilized;
                                // Col6 stores Yes only when the withdrawal flag is exactly Y, and
                                // No for any other value. The same test decides which running
                                // total the amount joins.
                                r1["Col6"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(UnutilizedCgPrvYrDtls1.DateofWithdrawalBE, "Y", false) == 0, "Yes", "No"));
                                if (Operators.CompareString(UnutilizedCgPrvYrDtls1.DateofWithdrawalBE, "Y", false) == 0)
                                {
                                    d3 = d3 + Conversion.Val(UnutilizedCgPrvYrDtls1.AmtUnutilized);
                                }
                                else
                                {
                                    d4 = d4 + Conversion.Val(UnutilizedCgPrvYrDtls1.AmtUnutilized);
                                }
                                r1["ITRType"] = "ITR-" + "7";
                                dtLTCG_DeemedInc.Rows.Add(r1);
                            }
                            // The two totals are written only when the detail list exists. Without
                            // it, row 76 keeps its previous values.
                            sprLTCG_Sheet1.Cells[76, intCol].Value = d3;
                            sprLTCG_Sheet1.Cells[76, 5].Value = d4;
                        }
                    }
                    // Deemed LTCG amounts and pass-through income by rate go straight into rows 77
                    // to 88 of column intCol. They are written whenever LongTermCapGain exists,
                    // with no null checks on the individual values.
                    sprLTCG_Sheet1.Cells[77, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[78, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE);
                    sprLTCG_Sheet1.Cells[79, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE);
                    sprLTCG_Sheet1.Cells[80, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[81, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE);
                    sprLTCG_Sheet1.Cells[82, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE);
                    sprLTCG_Sheet1.Cells[83, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[84, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
                    sprLTCG_Sheet1.Cells[85, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
                    sprLTCG_Sheet1.Cells[86, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
                    sprLTCG_Sheet1.Cells[87, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
                    sprLTCG_Sheet1.Cells[88, intCol].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA))
                    {
                        if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls))
                        {
                            // j is a form-level field used as the next row index in
                            // sprDeduct9_Sheet1. Resetting it to 0 means DTAA rows always start at
                            // the top of that sheet and overwrite existing rows.
                            j = 0;
                            foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.NRICgDTAAJson.NRIDTAADtlsJson NRIDTAADtls1 in ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.NRICgDTAAJson.NRIDTAADtlsJson>)
                            {
                                // The growth test compares the list size, not j, with RowCount - 1
                                // and adds at most one row per entry. Example: 3 entries on a
                                // 2-row sheet grow it to 3, 4 and then 5 rows, so rows 0 to 2 are
                                // filled and two remain spare. A sheet already larger than the
                                // list plus one is left as it is.
                                if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprDeduct9_Sheet1.RowCount - 1))
                                {
                                    SheetView sheetView1 = sprDeduct9_Sheet1;
                                    sheetView1.RowCount = sheetView1.RowCount + 1;
                                }
                                sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(NRIDTAADtls1.DTAAamt);
                                sprDeduct9_Sheet1.Cells[j, 1].Text = NRIDTAADtls1.ItemNoincl;
                                // Column 2 combines the country name and code as name-code. Column
                                // 3 repeats the code alone.
                                sprDeduct9_Sheet1.Cells[j, 2].Text = NRIDTAADtls1.CountryName + "-" + NRIDTAADtls1.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 3].Text = NRIDTAADtls1.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 4].Text = NRIDTAADtls1.DTAAarticle;
                                sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(NRIDTAADtls1.RateAsPerTreaty);
                                // The certificate flag shows Yes only for exactly Y; any other
                                // value, including null, shows No.
                                sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAADtls1.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                                sprDeduct9_Sheet1.Cells[j, 7].Text = NRIDTAADtls1.SecITAct;
                                sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(NRIDTAADtls1.RateAsPerITAct);
                                sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(NRIDTAADtls1.ApplicableRate);
                                j = checked(j + 1);
                            }
                        }
                        // The two DTAA totals are filled whenever NRICgDTAA exists, even if its
                        // detail list is null.
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                    }
                    //18/7/24
                    if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares))
                    {
                        // The list is read without a null check once CapitalLossBuyBackShares
                        // exists. Entries with rate LTL10 go to row 91 and entries with rate
                        // LTL12_5 go to row 92, and a later entry with the same rate overwrites an
                        // earlier one. Any other rate is ignored.
                        foreach (ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.CapitalLossBuyBackSharesDtlsJson CapitalLossBuyBackSharesDtls1 in ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls as List<ITR7U_25MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.CapitalLossBuyBackSharesDtlsJson>)
                        {
                            if (Operators.CompareString(CapitalLossBuyBackSharesDtls1.Rate, "LTL10", false) == 0)
                            {
                                sprLTCG_Sheet1.Cells[91, intCol].Value = CapitalLossBuyBackSharesDtls1.Amount;
                            }
                            if (Operators.CompareString(CapitalLossBuyBackSharesDtls1.Rate, "LTL12_5", false) == 0)
                            {
                                sprLTCG_Sheet1.Cells[92, intCol].Value = CapitalLossBuyBackSharesDtls1.Amount;
                            }
                        }
                        // Row 90 takes the reported total loss on share buy-backs. It is not
                        // summed from rows 91 and 92.
                        sprLTCG_Sheet1.Cells[90, intCol].Value = ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }
                    // The total LTCG box takes the figure reported in the return, so it reflects
                    // the source figure rather than the grid values filled above.
                    txtTotalLTCG.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalLTCG);
                }
                //Lt Cg over
                txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.SumOfCGIncm);
                // These boxes, together with the total capital gain box above, are filled whenever
                // ScheduleCG exists, even when LongTermCapGain is absent.
                txtCGC2.Text = Conversions.ToString(ITR7.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
                // Runs the LTCG button handler with null sender and arguments only after every
                // grid, box and table has been filled. It therefore sees the fully imported data.
                btnLTCG9_Click(null, null);
            }
        }
    }
}
