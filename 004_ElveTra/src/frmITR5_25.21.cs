/*
 * Copies the long-term capital gain part of a parsed ITR-5 JSON object into this form's spread
 * sheets, text boxes and detail DataTables, so a loaded return can be shown and edited.
 * ImportLongTermCapGain walks ScheduleCG.LongTermCapGain one section at a time. Each land sale
 * fills its own column of sprLTCGLand_Sheet1, while most other sections fill fixed rows of
 * sprLTCG_Sheet1, with column 4 for the before-split values and column 5 for the after-split
 * values. Repeating sub-lists become rows in tables such as dtLTCG_Improve, dtLTCG_LandDed,
 * dtLTCG_Land, dtLTCG_2a, dtLTCG_9dDed and dtLTCG_DeemedInc, each stamped with
 * TPITRMod1.intAssesseeNo, TPITRMod1.strAY, a Description taken from a grid cell's Tag and the
 * literal "ITR-5". The counters i and j are form-level state that this method resets before each
 * use, and several grid handlers are invoked directly at the end so they run against the loaded
 * values.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        /// <summary>
        /// Reads from ITR5 only; nothing in this method assigns the ref parameter. Optional
        /// sections are guarded with Information.IsNothing, so a partial return loads only the
        /// parts it contains. Grid cells are never cleared first, so where a section is absent the
        /// cells keep whatever text they already had.
        /// </summary>
        private void ImportLongTermCapGain(ref ITR5Json ITR5)
        {
            // col is the column for the before-split half of each sprLTCG_Sheet1 section (the
            // code's own comments call the _BE objects "Before"). The after-split half is written
            // to the literal column 5, so changing col moves only the first half.
            int col = 4;

            // With no ScheduleCG the method returns before anything is written, including the
            // schedule totals and the handler calls at the end. A missing LongTermCapGain, by
            // contrast, still reaches those final steps.
            if (Information.IsNothing(ITR5.ScheduleCG))
                return;

            if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain))
            {
                // dr is reused for every new DataRow built below. Each row is added to its table
                // as soon as it is filled, so the variable only ever holds the row in progress.
                DataRow dr;

                // Land
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild))
                {
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        // i is the form-level column cursor for the land grid. Column 4 holds the
                        // first property, so property n lands in column n + 3, and Col1 = i - 3
                        // gives its 1-based number (first property: i = 4, Col1 = 1).
                        i = 4;
                        // Entries are taken in list order, one grid column each, so the order of
                        // the JSON list decides the column order.
                        foreach (var SaleofLandBuildDtls in ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            // The grid grows one column at a time as properties outrun it. With
                            // ColumnCount 6, the third property (i = 6) adds a seventh column
                            // before any of its cells are written, and TPITRMod1.SprLandWidth is
                            // then called on the same sheet.
                            if (i >= sprLTCGLand_Sheet1.ColumnCount)
                            {
                                sprLTCGLand_Sheet1.ColumnCount += 1;
                                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                            }
                            // Rows 2, 3, 4, 6, 7 and 8 take the consideration, valuation and cost
                            // amounts as text; row 5 is not written here.
                            sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(SaleofLandBuildDtls.FullConsideration);
                            sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(SaleofLandBuildDtls.PropertyValuation);
                            sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(SaleofLandBuildDtls.FullConsideration50C);
                            sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(SaleofLandBuildDtls.Reduction48iii);
                            sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(SaleofLandBuildDtls.AquisitCost);
                            sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(SaleofLandBuildDtls.AquisitCostIndex);

                            // The two improvement running totals start at zero for each property,
                            // and dtLTCG_Improve is emptied before this property's entries are
                            // added.
                            dtLTCG_Improve.Clear();
                            double ImproveCost = 0;
                            double ImproveCostIndex = 0;
                            if (!Information.IsNothing(SaleofLandBuildDtls.CostOfImprovements))
                            {
                                if (!Information.IsNothing(SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls))
                                {
                                    // Each improvement entry becomes one dtLTCG_Improve row tagged
                                    // with the property number in Col1, and its cost and indexed
                                    // cost are also summed. Example: entries of 40000 and 60000
                                    // with indexed costs 50000 and 70000 give ImproveCost 100000
                                    // and ImproveCostIndex 120000.
                                    foreach (var CostOfImprovementsDtls in SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls)
                                    {
                                        dr = dtLTCG_Improve.NewRow();
                                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr["AY"] = TPITRMod1.strAY;
                                        // Description comes from the Tag of the label cell at row
                                        // 9, column 3, and is the same for every property. The
                                        // deduction and buyer tables below instead read the Tag
                                        // from the property's own column.
                                        dr["Description"] = sprLTCGLand_Sheet1.Cells[9, 3].Tag;
                                        dr["Col1"] = i - 3;
                                        dr["Col2"] = CostOfImprovementsDtls.ImproveCost;
                                        ImproveCost = ImproveCost + CostOfImprovementsDtls.ImproveCost;
                                        dr["Col3"] = CostOfImprovementsDtls.ImproveDate;
                                        dr["Col4"] = CostOfImprovementsDtls.CostOfImpIndex;
                                        ImproveCostIndex = ImproveCostIndex + CostOfImprovementsDtls.CostOfImpIndex;
                                        dr["ITRType"] = "ITR-5";
                                        dtLTCG_Improve.Rows.Add(dr);
                                    }
                                }
                                // Which total reaches the grid depends on the text already in row
                                // 17 of this column, read as a date; if that text is not a date,
                                // neither total is written. On or after the fixed cutoff, row 9
                                // gets the plain total and row 18 the indexed total. Before the
                                // cutoff, row 9 gets the indexed total and row 18 is left alone.
                                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[17, i].Text))
                                {
                                    if ((DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, i].Text), Conversions.ToDate("23/07/2024")) >= 0))
                                    {
                                        sprLTCGLand_Sheet1.Cells[9, i].Value = ImproveCost;
                                        sprLTCGLand_Sheet1.Cells[18, i].Value = ImproveCostIndex;
                                    }
                                    else
                                        sprLTCGLand_Sheet1.Cells[9, i].Value = ImproveCostIndex;
                                }
                            }
                            // Rows 10 to 12 take transfer expenses, total deduction and balance
                            // straight from the JSON.
                            sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(SaleofLandBuildDtls.ExpOnTrans);
                            sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(SaleofLandBuildDtls.TotalDedn);
                            sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(SaleofLandBuildDtls.Balance);
                            // Purchase and sale dates are written only when IsDate accepts them,
                            // reformatted as day/month/year text. A value IsDate rejects leaves
                            // the existing cell text in place.
                            if (Information.IsDate(SaleofLandBuildDtls.DateofPurchase))
                                sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
                            if (Information.IsDate(SaleofLandBuildDtls.DateofSale))
                                sprLTCGLand_Sheet1.Cells[17, i].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
                            // When the section-54 block exists, each listed exemption becomes a
                            // dtLTCG_LandDed row keyed by property number in Col1, and row 13 of
                            // the column becomes a button cell carrying the grand total.
                            if (!Information.IsNothing(SaleofLandBuildDtls.ExemptionOrDednUs54))
                            {
                                if (!Information.IsNothing(SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                                {
                                    foreach (var ExemptionOrDednUs54Dtls in SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        dr = dtLTCG_LandDed.NewRow();
                                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr["AY"] = TPITRMod1.strAY;
                                        dr["Description"] = sprLTCGLand_Sheet1.Cells[13, i].Tag;
                                        dr["Col1"] = i - 3;
                                        dr["Col2"] = ExemptionOrDednUs54Dtls.ExemptionSecCode;
                                        dr["Col3"] = ExemptionOrDednUs54Dtls.ExemptionAmount;
                                        dr["ITRType"] = "ITR-5";
                                        dtLTCG_LandDed.Rows.Add(dr);
                                    }
                                }

                                // A new ButtonCellType is created for each property so every
                                // column's button keeps its own caption. Conversion.Val turns the
                                // grand total into a number (non-numeric text gives 0). A total of
                                // 0 captions the button "Details"; otherwise the caption is the
                                // amount itself, so 250000 gives "250000". The cell Value holds
                                // the numeric total in both cases.
                                var btn = new ButtonCellType();
                                if (Conversion.Val(SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                    btn.Text = "Details";
                                else
                                    btn.Text = Conversions.ToString(Conversion.Val(SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal));

                                sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
                                sprLTCGLand_Sheet1.Cells[13, i].CellType = btn;
                            }
                            // Row 14 gets the property's capital gain; the buyer rows below take
                            // their Description from the Tag of row 15 in this column.
                            sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(SaleofLandBuildDtls.CapgainonAssets);
                            if (!Information.IsNothing(SaleofLandBuildDtls.TrnsfImmblPrprty))
                            {
                                if (!Information.IsNothing(SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                                {
                                    // Each buyer of the property becomes one dtLTCG_Land row, with
                                    // Col1 again linking it to the property column. Aadhaar and
                                    // PIN code pass through TPITRMod1.TrimSpaces, and the state
                                    // code through TPITRMod1.DecodeState, before being stored.
                                    foreach (var TrnsfImmblPrprtyDtls in SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                    {
                                        dr = dtLTCG_Land.NewRow();
                                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr["AY"] = TPITRMod1.strAY;
                                        dr["Description"] = sprLTCGLand_Sheet1.Cells[15, i].Tag;
                                        dr["Col1"] = i - 3;
                                        dr["Col2"] = TrnsfImmblPrprtyDtls.NameOfBuyer;
                                        dr["Col3"] = TrnsfImmblPrprtyDtls.PANofBuyer;
                                        dr["Col4"] = TPITRMod1.TrimSpaces(TrnsfImmblPrprtyDtls.AaadhaarOfBuyer);
                                        dr["Col5"] = TrnsfImmblPrprtyDtls.PercentageShare;
                                        dr["Col6"] = TrnsfImmblPrprtyDtls.Amount;
                                        dr["Col7"] = TrnsfImmblPrprtyDtls.AddressOfProperty;
                                        dr["Col8"] = TPITRMod1.TrimSpaces(Conversions.ToString(TrnsfImmblPrprtyDtls.PinCode));
                                        dr["Col9"] = TPITRMod1.DecodeState(TrnsfImmblPrprtyDtls.StateCode);
                                        dr["ITRType"] = "ITR-5";
                                        dtLTCG_Land.Rows.Add(dr);
                                    }
                                }
                            }
                            // i advances only here, once per JSON entry, so every entry takes its
                            // own column even if it has no sub-lists.
                            i += 1;
                        }
                    }

                    // Land - Total
                    txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
                    // These before and after totals, like the overall one above, are copied from
                    // the JSON as given rather than summed from the columns. Conversion.Val turns
                    // non-numeric text into 0, so such a box shows "0".
                    txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE));
                    txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE));
                    // The land grid's change handler is called directly with null sender and
                    // arguments once every column is filled, so it runs over the loaded values;
                    // any use of its parameters there would see null.
                    sprLTCGLand_Change(null, null);
                }

                // LTCG 2
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls))
                {
                    // Slump Sale - Before
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE))
                    {
                        // The before-split slump-sale figures fill rows 1 to 5 of column col; the
                        // after-split block below writes the same rows in column 5.
                        sprLTCG_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration);
                        sprLTCG_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision);
                        sprLTCG_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance);
                        sprLTCG_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54);
                        sprLTCG_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE);

                        // dtLTCG_2a is emptied and then gets at most one row, holding the two fair
                        // market values, and only when FullConsideration is present.
                        dtLTCG_2a.Clear();
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration))
                        {
                            dr = dtLTCG_2a.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // Description comes from the Tag of row 1, column 2, which both the
                            // before and after blocks use.
                            dr["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                            dr["Col1"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii;
                            dr["Col2"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii;
                            dr["ITRType"] = "ITR-5";
                            dtLTCG_2a.Rows.Add(dr);
                        }
                    }
                    // Slump Sale - After
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg))
                    {
                        // The after-split slump-sale values use the literal column 5, matching
                        // rows 1 to 5 of the before half.
                        sprLTCG_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
                        sprLTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
                        sprLTCG_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
                        sprLTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
                        sprLTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);

                        // The after block clears dtLTCG_2a again before adding its own single row
                        // under the same FullConsideration test.
                        dtLTCG_2a.Clear();
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration))
                        {
                            dr = dtLTCG_2a.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                            dr["Col1"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
                            dr["Col2"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
                            dr["ITRType"] = "ITR-5";
                            dtLTCG_2a.Rows.Add(dr);
                        }
                    }
                }

                // LTCG 9
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr))
                {
                    // Bonds and debentures have a single set of figures, all in column col. Row 7
                    // gets the consideration and rows 9 to 13 the section-48 deductions when
                    // present. The balance in row 14 is written even when the deduction block is
                    // missing.
                    sprLTCG_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48))
                    {
                        sprLTCG_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.Reduction48iii);
                        sprLTCG_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
                    }
                    sprLTCG_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
                }

                // LTCG 9a(2) of schedule LTL10 - old condition of applicablity taken as proviso 112 applicable
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable))
                {
                    // Non Residents -  Value is Before 23rd July 2024
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE))
                    {
                        // Before-split values go to rows 18 to 33 of column col; rows 19 and 29
                        // are not written. Rows 21 and 23 get the indexed acquisition and
                        // improvement costs, and rows 27 and 30 to 33 the excess and tax figures.
                        // The after-split half has none of these.
                        sprLTCG_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration);
                        // Everything after the consideration, including the gain and tax rows 28
                        // to 33, sits inside this check, so without DeductSec48 only row 18 of the
                        // before half is filled.
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48))
                        {
                            sprLTCG_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
                            sprLTCG_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
                            sprLTCG_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
                            sprLTCG_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
                            sprLTCG_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets);
                            sprLTCG_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
                            sprLTCG_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10);
                            sprLTCG_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20);
                            sprLTCG_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax);
                        }
                    }
                    // Non Residents -  Value is After 23rd July 2024
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls))
                    {
                        // The after-split half uses column 5 and writes only the non-indexed
                        // deduction rows 20, 22 and 24 to 26. Its balance in row 28 is written
                        // even without DeductSec48, unlike the before half.
                        sprLTCG_Sheet1.Cells[18, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48))
                        {
                            sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[25, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[26, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[28, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                    }
                }

                // LTCG 10 of schedule LTL10
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A))
                {
                    // Residents
                    sprLTCG_Sheet1.Cells[48, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
                    // Row 48 holds CapgainonAssets and rows 49 and 50 its TransferBE and
                    // TransferAE figures, all in column col rather than split across columns 4 and
                    // 5.
                    sprLTCG_Sheet1.Cells[49, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
                    sprLTCG_Sheet1.Cells[50, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
                }

                // LTCG 12 of schedule LTL10
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
                {
                    // NRIProvisoSec48(old LTL10)
                    sprLTCG_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                    // Row 52 gets the balance and rows 55 to 57 the three without-benefit figures,
                    // all in column col; rows 53 and 54 are not touched.
                    sprLTCG_Sheet1.Cells[55, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb);
                    sprLTCG_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE);
                    sprLTCG_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE);
                }

                // LTCG 13 of schedule LTL10

                // NRI on Share u/s 115 - Only one row will be available - Code 5AD(i) or 5AD(ii) or 5AD(iii)
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
                {
                    // NRIOnSec112and115Dtls (Code 5AD(i) or 5AD(ii))
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls))
                    {
                        // Every entry writes the same cells, so with more than one entry the last
                        // one's values would remain; the comment above expects a single entry. The
                        // section code goes to row 58 of both columns. The before object fills
                        // rows 60 to 72 of col, and the after object fills rows 60 to 70 of column
                        // 5.
                        foreach (var NRIOnSec112and115Dtls in ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                        {
                            sprLTCG_Sheet1.Cells[58, col].Value = NRIOnSec112and115Dtls.SectionCode;
                            sprLTCG_Sheet1.Cells[58, 5].Value = NRIOnSec112and115Dtls.SectionCode;
                            sprLTCG_Sheet1.Cells[60, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[61, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[62, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[63, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[64, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullConsideration);
                            // The before-half deductions go to rows 66 to 70 only when DeductSec48
                            // exists; the balance in row 72 is written either way.
                            if (!Information.IsNothing(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48))
                            {
                                sprLTCG_Sheet1.Cells[66, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.Reduction48iii);
                                sprLTCG_Sheet1.Cells[67, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[68, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[69, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[70, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
                            }
                            sprLTCG_Sheet1.Cells[72, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.BalanceCG);

                            sprLTCG_Sheet1.Cells[60, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[61, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[62, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[63, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[64, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullConsideration);
                            // The after-half balance sits inside this check and is written to row
                            // 73 of column col. It is therefore filled only when the after-half
                            // DeductSec48 exists.
                            if (!Information.IsNothing(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48))
                            {
                                if (!Information.IsNothing(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48))
                                {
                                    sprLTCG_Sheet1.Cells[66, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.Reduction48iii);
                                    sprLTCG_Sheet1.Cells[67, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[68, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[69, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[70, 5].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
                                }
                                sprLTCG_Sheet1.Cells[73, col].Text = Conversions.ToString(NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.BalanceCG);
                            }
                        }
                    }
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls))
                    {
                        // NRIOnSec112and115Dtls (Code 5AD(iii))
                        foreach (var NRIOnSec115ADDtls in ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls)
                        {
                            // Code 5AD(iii)
                            if (Operators.CompareString(NRIOnSec115ADDtls.SectionCode, "5ADiii", false) == 0)
                            {
                                sprLTCG_Sheet1.Cells[58, col].Text = NRIOnSec115ADDtls.SectionCode;
                                sprLTCG_Sheet1.Cells[58, 5].Text = NRIOnSec115ADDtls.SectionCode;

                                sprLTCG_Sheet1.Cells[60, col].Text = Conversions.ToString(NRIOnSec115ADDtls.FullValueConsdRecvUnqshr);
                                sprLTCG_Sheet1.Cells[61, col].Text = Conversions.ToString(NRIOnSec115ADDtls.FairMrktValueUnqshr);
                                sprLTCG_Sheet1.Cells[62, col].Text = Conversions.ToString(NRIOnSec115ADDtls.FullValueConsdSec50CA);
                                sprLTCG_Sheet1.Cells[63, col].Text = Conversions.ToString(NRIOnSec115ADDtls.FullValueConsdOthUnqshr);
                                sprLTCG_Sheet1.Cells[64, col].Text = Conversions.ToString(NRIOnSec115ADDtls.FullConsideration);
                                sprLTCG_Sheet1.Cells[66, col].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.Reduction48iii);
                                sprLTCG_Sheet1.Cells[67, col].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[68, col].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[69, col].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[70, col].Text = Conversions.ToString(NRIOnSec115ADDtls.DeductSec48.TotalDedn);
                                sprLTCG_Sheet1.Cells[74, col].Value = NRIOnSec115ADDtls.BalanceCG;
                            }
                        }
                    }
                }

                // LTCG 14 of schedule LTL10
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
                {
                    // Rows 89 to 91 of column col take this section's gain and its before and
                    // after transfer parts.
                    sprLTCG_Sheet1.Cells[89, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
                    sprLTCG_Sheet1.Cells[90, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
                    sprLTCG_Sheet1.Cells[91, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
                }

                // LTCG 15 of schedule LTL10
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls))
                {
                    // The before half of this section fills rows 94 to 108 of column col.
                    // Deductions go to rows 100 to 104 when present, the balance to row 105, the
                    // section-54 total to row 106 and the gain to row 108.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE))
                    {
                        sprLTCG_Sheet1.Cells[94, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[95, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[98, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48))
                        {
                            sprLTCG_Sheet1.Cells[100, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[101, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[102, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[103, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[104, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[105, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54))
                        {
                            if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                            {
                                // Each exemption becomes a dtLTCG_9dDed row. There is no property
                                // number here, so Col1 holds the section code and Col2 the amount.
                                // The before and after halves both add their rows to this same
                                // table.
                                foreach (var ExemptionOrDednUs54Dtls in ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    dr = dtLTCG_9dDed.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    // Description is the Tag of row 106, column 3, the label cell
                                    // of the exemption row; the after half uses the same Tag.
                                    dr["Description"] = sprLTCG_Sheet1.Cells[106, 3].Tag;
                                    dr["Col1"] = ExemptionOrDednUs54Dtls.ExemptionSecCode;
                                    dr["Col2"] = ExemptionOrDednUs54Dtls.ExemptionAmount;
                                    dr["ITRType"] = "ITR-5";
                                    dtLTCG_9dDed.Rows.Add(dr);
                                }
                            }
                            sprLTCG_Sheet1.Cells[106, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }
                        sprLTCG_Sheet1.Cells[108, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets);
                    }
                    // The after half mirrors the before half in column 5 for rows 94 to 106, but
                    // its CapgainonAssets goes to row 109 of column col.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA))
                    {
                        sprLTCG_Sheet1.Cells[94, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[95, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[96, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[97, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[98, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48))
                        {
                            sprLTCG_Sheet1.Cells[100, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[101, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[102, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[103, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[104, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[105, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54))
                        {
                            if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                            {
                                foreach (var ExemptionOrDednUs54Dtls in ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    dr = dtLTCG_9dDed.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprLTCG_Sheet1.Cells[106, 3].Tag;
                                    dr["Col1"] = ExemptionOrDednUs54Dtls.ExemptionSecCode;
                                    dr["Col2"] = ExemptionOrDednUs54Dtls.ExemptionAmount;
                                    dr["ITRType"] = "ITR-5";
                                    dtLTCG_9dDed.Rows.Add(dr);
                                }
                            }
                            sprLTCG_Sheet1.Cells[106, 5].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }
                        sprLTCG_Sheet1.Cells[109, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
                    }
                }
                // ?? "" turns a null flag into the empty string so it falls to the default case.
                // Only the exact strings "Y" and "No" produce text; every other value, null
                // included, blanks row 110 of column col.
                switch (ITR5.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag ?? "")
                {
                    case "Y":
                        {
                            sprLTCG_Sheet1.Cells[110, col].Text = "Yes";
                            break;
                        }

                    case "No":
                        {
                            sprLTCG_Sheet1.Cells[110, col].Text = "No";
                            break;
                        }

                    default:
                        {
                            sprLTCG_Sheet1.Cells[110, col].Text = "";
                            break;
                        }
                }
                // LTCG 4 - Unutilized capital gains remaining unutilized
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg) && !Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
                {
                    // Deemed Income
                    double DateofWithdrawalBEY = 0;
                    double DateofWithdrawalBEN = 0;

                    // Each previous-year entry becomes a dtLTCG_DeemedInc row, and its unutilised
                    // amount is added to one of two totals by the exact flag "Y". Example: 30000
                    // flagged "Y", 20000 flagged "N" and 5000 with no flag give 30000 and 25000,
                    // since VB string comparison treats a null as empty. Conversion.Val turns
                    // non-numeric amounts into 0.
                    foreach (var UnutilizedCgPrvYrDtls in ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                    {
                        dr = dtLTCG_DeemedInc.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // Description is the Tag of row 111 in column col, the row that receives
                        // the two totals after the loop.
                        dr["Description"] = sprLTCG_Sheet1.Cells[111, col].Tag;
                        dr["Col1"] = UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
                        dr["Col2"] = UnutilizedCgPrvYrDtls.SectionClmd;
                        dr["Col3"] = UnutilizedCgPrvYrDtls.YrInWhichAssetAcq;
                        dr["Col4"] = UnutilizedCgPrvYrDtls.AmtUtilized;
                        dr["Col5"] = UnutilizedCgPrvYrDtls.AmtUnutilized;
                        // Col6 stores the flag as "Yes" or "No" using the same exact test that
                        // picks the total below. IIf evaluates both branches, which has no side
                        // effects here because both are literals.
                        dr["Col6"] = Interaction.IIf(Operators.CompareString(UnutilizedCgPrvYrDtls.DateofWithdrawalBE, "Y", false) == 0, "Yes", "No");
                        if (Operators.CompareString(UnutilizedCgPrvYrDtls.DateofWithdrawalBE, "Y", false) == 0)
                            DateofWithdrawalBEY = DateofWithdrawalBEY + Conversion.Val(UnutilizedCgPrvYrDtls.AmtUnutilized);
                        else
                            DateofWithdrawalBEN = DateofWithdrawalBEN + Conversion.Val(UnutilizedCgPrvYrDtls.AmtUnutilized);
                        dr["ITRType"] = "ITR-5";
                        dtLTCG_DeemedInc.Rows.Add(dr);
                    }
                    // The totals are written after the loop, so row 111 shows this return's sums
                    // alone: flagged amounts in column col, all others in column 5. With an empty
                    // list, both cells become 0.
                    sprLTCG_Sheet1.Cells[111, col].Value = DateofWithdrawalBEY;
                    sprLTCG_Sheet1.Cells[111, 5].Value = DateofWithdrawalBEN;
                }

                // Rows 112 to 114 hold the deemed gain and its before and after parts, and rows
                // 115 to 117 the same three for the 45iv fields, all in column col.
                sprLTCG_Sheet1.Cells[112, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                sprLTCG_Sheet1.Cells[113, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE);
                sprLTCG_Sheet1.Cells[114, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE);

                sprLTCG_Sheet1.Cells[115, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45iv);
                sprLTCG_Sheet1.Cells[116, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45ivTransferBE);
                sprLTCG_Sheet1.Cells[117, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45ivTransferAE);

                // Rows 118 to 120 take the JSON's own totals rather than adding rows 112 and 115.
                sprLTCG_Sheet1.Cells[118, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                sprLTCG_Sheet1.Cells[119, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE);
                sprLTCG_Sheet1.Cells[120, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE);

                // LTCG 115 - Pass through LTCG
                sprLTCG_Sheet1.Cells[121, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                // Row 121 above holds the overall pass-through figure, and rows 122 to 126 hold
                // the per-rate parts named in the JSON fields, all in column col.
                sprLTCG_Sheet1.Cells[122, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
                sprLTCG_Sheet1.Cells[123, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
                sprLTCG_Sheet1.Cells[124, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
                sprLTCG_Sheet1.Cells[125, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
                sprLTCG_Sheet1.Cells[126, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);

                // LTCG 115ACA - DTAA benefits
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA))
                {
                    // NRIDTAADtls
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls))
                    {
                        // j is the form-level row cursor for sprDeduct9_Sheet1. It is reset to 0
                        // so the DTAA entries start at the top row and overwrite rows left from
                        // earlier data.
                        j = 0;
                        foreach (var nRIDTAADtls in ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            // The growth test compares the fixed list Count with RowCount - 1, so
                            // the sheet gains one row on each pass while the list is at least that
                            // long. Example: 3 entries and RowCount 2 give 3 >= 1, 3 >= 2 and 3 >=
                            // 3, ending with RowCount 5 and rows 0 to 2 filled.
                            if (ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
                                sprDeduct9_Sheet1.RowCount += 1;
                            sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(nRIDTAADtls.DTAAamt);
                            sprDeduct9_Sheet1.Cells[j, 1].Text = nRIDTAADtls.ItemNoincl;
                            // Column 2 combines name and code as "name-code", while column 3 keeps
                            // the code alone. Column 6 shows "Yes" only for the exact flag "Y".
                            sprDeduct9_Sheet1.Cells[j, 2].Text = nRIDTAADtls.CountryName + "-" + nRIDTAADtls.CountryCode;
                            sprDeduct9_Sheet1.Cells[j, 3].Text = nRIDTAADtls.CountryCode;
                            sprDeduct9_Sheet1.Cells[j, 4].Text = nRIDTAADtls.DTAAarticle;
                            sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(nRIDTAADtls.RateAsPerTreaty);
                            sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nRIDTAADtls.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            sprDeduct9_Sheet1.Cells[j, 7].Text = nRIDTAADtls.SecITAct;
                            sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(nRIDTAADtls.RateAsPerITAct);
                            sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(nRIDTAADtls.ApplicableRate);
                            j += 1;
                        }
                    }
                    // The two DTAA totals are copied whenever NRICgDTAA exists, even when its
                    // detail list is absent.
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                }

                // LTCG 9A - Capital Loss on Buy back of unlisted shares
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares))
                {
                    // Entries are matched on their exact Rate string: "LTL10" fills row 129,
                    // "LTL12_5" fills row 130, and any other Rate is ignored. If two entries share
                    // a rate, the later amount stays.
                    foreach (var CapitalLossBuyBackSharesDtls in ITR5.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                    {
                        if (Operators.CompareString(CapitalLossBuyBackSharesDtls.Rate, "LTL10", false) == 0)
                            sprLTCG_Sheet1.Cells[129, col].Value = CapitalLossBuyBackSharesDtls.Amount;
                        if (Operators.CompareString(CapitalLossBuyBackSharesDtls.Rate, "LTL12_5", false) == 0)
                            sprLTCG_Sheet1.Cells[130, col].Value = CapitalLossBuyBackSharesDtls.Amount;
                    }
                    // Row 128 takes the total from the JSON as given, not the sum of rows 129 and
                    // 130.
                    sprLTCG_Sheet1.Cells[128, col].Value = ITR5.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                }

                // Total
                txtTotalLTCG.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalLTCG);
            }

            // These schedule-level totals are written even when LongTermCapGain is absent, because
            // they sit outside that check and after the early return for a missing ScheduleCG.
            txtTotalCG.Text = Conversions.ToString(ITR5.ScheduleCG.SumOfCGIncm);
            txtCGC2.Text = Conversions.ToString(ITR5.ScheduleCG.IncmFromVDATrnsf);
            txtCGC3.Text = Conversions.ToString(ITR5.ScheduleCG.IncChargeableHeadCapGain);

            // Both handlers are called directly with null arguments as the final step, after every
            // grid and table above is filled, so they act on the loaded data. They run even when
            // LongTermCapGain is absent.
            sprDeduct9_Change(null, null);
            btnLTCG9_Click(null, null);
        }
    }
}
