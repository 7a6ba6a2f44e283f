/*
 * Copies the corporate business-and-profession schedule of a parsed ITR-7 JSON object into the
 * form's spreadsheets and detail tables. ImportScheduleBP walks the nested schedule and writes
 * scalar amounts into column 4 of sprSchBP_Sheet1. It turns the itemised lists of income credited,
 * exempt income and expenses debited into rows of dtBP_IncCredited, dtBP_Exempt and
 * dtBP_Expendebited, each stamped with the assessee number and assessment year from TPITRMod1. Two
 * grid cells hold totals computed here from those items rather than copied from the JSON, and the
 * set-off figures go to a second sheet, sprBPSetOff_Sheet1. The tables and sheets are form
 * members, so rows already in dtBP_IncCredited before the call count toward its total.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR7_26MainJson;
using Information = Microsoft.VisualBasic.Information;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {

        /// <summary>
        /// Reads the CorpScheduleBP branch of ITR7 and fills the form; it returns nothing and
        /// writes only to form members. Each nested section is checked with Information.IsNothing
        /// before it is read, so an absent section leaves its cells and table rows as they were.
        /// Values are copied as they come from the JSON model, apart from the two totals at rows 4
        /// and 12, which are summed here with Conversion.Val.
        /// </summary>
        private void ImportScheduleBP(ref ITR7Json ITR7)
            {
                // Despite its name, iRow is passed as the second index of Cells[row, column], so
                // it selects column 4. Every schedule amount in this method lands in that column
                // while the first index walks down the schedule lines.
                int iRow = 4;
                // Running total used twice: first for the income credited under other heads (row
                // 4), then reset at the expense section and reused for the expenses debited total
                // (row 12).
                double lngTotIncCredPL = 0;
                DataRow drBP_IncCredited;
                DataRow drBP_Exempt;
                DataRow drBP_Expendebited;

                // Separate row variables for the income credited items; each holds a fresh row
                // from NewRow until it is added, and none is read after Rows.Add.
                DataRow dr, dr1, dr4, dr5, dr6;
                int loopTo1;

                // When the whole schedule is absent, nothing on either sheet or in any table
                // changes.
                if (Information.IsNothing(ITR7.CorpScheduleBP) == false)
                {
                    // Everything up to row 63, including the speculative and specified sections
                    // and the final income figure, sits inside this check, so a missing
                    // BusinessIncOthThanSpec skips all of them; only the set-off block below runs
                    // independently.
                    if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec) == false)
                    {
                        // Rows 1 to 3 take profit before tax and the two business-type results
                        // directly, with no conversion.
                        sprSchBP_Sheet1.Cells[1, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL;
                        sprSchBP_Sheet1.Cells[2, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus;
                        sprSchBP_Sheet1.Cells[3, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus;

                        // Up to six heads follow, and each present one adds one row to
                        // dtBP_IncCredited in a fixed order: house property, capital gains, other
                        // sources, dividend, other than dividend, then the 115BBH item. An absent
                        // head adds no row, so this call adds anywhere from zero to six rows.
                        if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls) == false)
                        {
                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty) == false)
                            {
                                // Every detail row carries the same columns: AssesseeNo and AY
                                // from TPITRMod1, a cell Tag as Description, a caption in Col1,
                                // the amount in Col2 and the literal "ITR-7" as ITRType. Here the
                                // Tag of cell [4, 2] is used for all income credited rows.
                                drBP_IncCredited = dtBP_IncCredited.NewRow();
                                drBP_IncCredited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_IncCredited["AY"] = TPITRMod1.strAY;
                                drBP_IncCredited["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                                drBP_IncCredited["Col1"] = "House Property";
                                drBP_IncCredited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty;
                                drBP_IncCredited["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(drBP_IncCredited);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains) == false)
                            {
                                dr = dtBP_IncCredited.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                                dr["Col1"] = "Capital Gains";
                                dr["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains;
                                dr["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(dr);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources) == false)
                            {
                                dr1 = dtBP_IncCredited.NewRow();
                                dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr1["AY"] = TPITRMod1.strAY;
                                dr1["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                                dr1["Col1"] = "Other Sources";
                                dr1["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources;
                                dr1["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(dr1);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend) == false)
                            {
                                dr4 = dtBP_IncCredited.NewRow();
                                dr4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr4["AY"] = TPITRMod1.strAY;
                                dr4["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                                dr4["Col1"] = "Dividend";
                                dr4["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                                dr4["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(dr4);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend) == false)
                            {
                                dr5 = dtBP_IncCredited.NewRow();
                                dr5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr5["AY"] = TPITRMod1.strAY;
                                dr5["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                                dr5["Col1"] = "OtherThan Dividend";
                                dr5["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                                dr5["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(dr5);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH) == false)
                            {
                                dr6 = dtBP_IncCredited.NewRow();
                                dr6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr6["AY"] = TPITRMod1.strAY;
                                dr6["Description"] = sprSchBP_Sheet1.Cells[4, 2].Tag;
                                // This Col1 caption contains two consecutive spaces and is stored
                                // exactly as written.
                                dr6["Col1"] = "US 115BBH net of  Cost of Acquisition";
                                dr6["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH;
                                dr6["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(dr6);
                            }
                        }

                        // dtBP_IncCredited is not emptied in this method, so the sum covers every
                        // row in the table, those added above and any it already held. An empty
                        // table gives loopTo1 = -1, so the loop body never runs and the total
                        // stays 0.
                        loopTo1 = checked(dtBP_IncCredited.Rows.Count - 1);
                        // Conversion.Val parses the leading number of each Col2 string and yields
                        // 0 for text without one, so a blank amount adds nothing. For example Col2
                        // values "1500" and "250" give 1750, which is written to cell [4, 4].
                        for (i = 0; i <= loopTo1; i++)
                            lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString());
                        // Unlike the neighbouring cells, row 4 is a total derived from the table
                        // rather than a JSON field.
                        sprSchBP_Sheet1.Cells[4, iRow].Value = lngTotIncCredPL;
                        sprSchBP_Sheet1.Cells[5, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG;

                        // The exempt-income block writes rows 7 to 10; row 6 is not set anywhere
                        // in this method.
                        if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL) == false)
                        {
                            sprSchBP_Sheet1.Cells[7, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc;
                            sprSchBP_Sheet1.Cells[8, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc;

                            // dtBP_Exempt is emptied only when IncCredPL is present; if that
                            // section is missing, the table keeps whatever rows it held before.
                            dtBP_Exempt.Clear();
                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) == false)
                            {
                                // The operating dividend pair goes in as the first exempt row,
                                // ahead of the list items. Exempt rows take the Tag of cell [9,
                                // 3], not a column-2 cell as the other two tables do.
                                drBP_Exempt = dtBP_Exempt.NewRow();
                                drBP_Exempt["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Exempt["AY"] = TPITRMod1.strAY;
                                drBP_Exempt["Description"] = sprSchBP_Sheet1.Cells[9, 3].Tag;
                                drBP_Exempt["Col1"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                                drBP_Exempt["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                                drBP_Exempt["ITRType"] = "ITR-7";
                                dtBP_Exempt.Rows.Add(drBP_Exempt);

                                if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls) == false)
                                {
                                    // Each list entry becomes one more row in list order; an empty
                                    // list adds none, and when the list is absent only the
                                    // dividend row is written.
                                    foreach (var OtherExmptIncDtlsJSon_Loopvariable in ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                                    {
                                        // Each iteration reads only the revenue name and amount
                                        // from the list entry.
                                        var OtherExmptIncDtlsJSon = OtherExmptIncDtlsJSon_Loopvariable;
                                        drBP_Exempt = dtBP_Exempt.NewRow();
                                        drBP_Exempt["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        drBP_Exempt["AY"] = TPITRMod1.strAY;
                                        drBP_Exempt["Description"] = sprSchBP_Sheet1.Cells[9, 3].Tag;
                                        drBP_Exempt["Col1"] = OtherExmptIncDtlsJSon.OperatingRevenueName;
                                        drBP_Exempt["Col2"] = OtherExmptIncDtlsJSon.OperatingRevenueAmt;
                                        drBP_Exempt["ITRType"] = "ITR-7";
                                        dtBP_Exempt.Rows.Add(drBP_Exempt);
                                    }
                                }
                            }
                            // Rows 9 and 10 come from the JSON totals, not from the rows just
                            // added, so the grid and dtBP_Exempt can differ if the input amounts
                            // do.
                            sprSchBP_Sheet1.Cells[9, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc;
                            sprSchBP_Sheet1.Cells[10, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc;
                        }

                        sprSchBP_Sheet1.Cells[11, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus;

                        // The expense table is emptied whenever BusinessIncOthThanSpec is present,
                        // even when neither expense section exists; in that case it ends empty and
                        // row 12 shows 0.
                        dtBP_Expendebited.Clear();
                        // Resetting here drops the income figure, which row 4 already holds, and
                        // starts the expense total from zero.
                        lngTotIncCredPL = 0;
                        // Two sections feed the same table and the same total: ExpDebToPLOthHeads
                        // adds up to three rows and ExpDebToPLOthHeadsInc up to four, so the table
                        // can hold up to seven rows and a caption such as "House Property" can
                        // appear twice.
                        if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads) == false)
                        {
                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty) == false)
                            {
                                // Unlike the income block, the total here grows as each row is
                                // created, straight from the JSON value, rather than by summing
                                // the table afterwards. All expense rows share the Tag of cell
                                // [12, 2].
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                drBP_Expendebited["Col1"] = "House Property";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                // With HouseProperty 100 here, HouseProperty 40 in the second
                                // section and OtherSources 10, the total reaches 150 and that is
                                // what row 12 shows.
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.HouseProperty);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains) == false)
                            {
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                drBP_Expendebited["Col1"] = "Capital Gains";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.CapitalGains);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources) == false)
                            {
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                drBP_Expendebited["Col1"] = "Other Sources";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeads.OtherSources);
                            }
                        }

                        // This section repeats the same three heads and adds the 115BBH item,
                        // appending after any rows from the previous section.
                        if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc) == false)
                        {
                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty) == false)
                            {
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                drBP_Expendebited["Col1"] = "House Property";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains) == false)
                            {
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                drBP_Expendebited["Col1"] = "Capital Gains";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources) == false)
                            {
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                drBP_Expendebited["Col1"] = "Other Sources";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources);
                            }

                            if (Information.IsNothing(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH) == false)
                            {
                                drBP_Expendebited = dtBP_Expendebited.NewRow();
                                drBP_Expendebited["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drBP_Expendebited["AY"] = TPITRMod1.strAY;
                                drBP_Expendebited["Description"] = sprSchBP_Sheet1.Cells[12, 2].Tag;
                                // This caption says "other than" cost of acquisition, while the
                                // income-side 115BBH row says "net of", so the two differ in Col1
                                // text as well as in table.
                                drBP_Expendebited["Col1"] = "US 115BBH other than Cost of Acquisition";
                                drBP_Expendebited["Col2"] = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH;
                                drBP_Expendebited["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(drBP_Expendebited);
                                lngTotIncCredPL = lngTotIncCredPL + Conversion.Val(ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH);
                            }
                        }

                        // Row 12 holds the computed sum; row 13 takes TotExpDebPL from the JSON,
                        // and the two are not compared.
                        sprSchBP_Sheet1.Cells[12, iRow].Value = lngTotIncCredPL;
                        sprSchBP_Sheet1.Cells[13, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL;
                        sprSchBP_Sheet1.Cells[14, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus;
                        // From here to row 49 every cell is a straight copy; rows 16, 34 and 43 to
                        // 45 are not written by this method.
                        sprSchBP_Sheet1.Cells[15, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct;
                        // Row 17 takes the 32(1)(ii) figure and row 18 the 32(1)(i) figure, so
                        // this order fixes which grid line holds which clause.
                        sprSchBP_Sheet1.Cells[17, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii;
                        sprSchBP_Sheet1.Cells[18, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i;
                        sprSchBP_Sheet1.Cells[19, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct;
                        sprSchBP_Sheet1.Cells[20, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc;
                        sprSchBP_Sheet1.Cells[21, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36;
                        sprSchBP_Sheet1.Cells[22, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37;
                        sprSchBP_Sheet1.Cells[23, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40;
                        sprSchBP_Sheet1.Cells[24, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A;
                        sprSchBP_Sheet1.Cells[25, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B;
                        sprSchBP_Sheet1.Cells[26, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct;
                        sprSchBP_Sheet1.Cells[27, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41;
                        sprSchBP_Sheet1.Cells[28, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB;
                        sprSchBP_Sheet1.Cells[29, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA;
                        sprSchBP_Sheet1.Cells[30, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA;
                        sprSchBP_Sheet1.Cells[31, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL;
                        sprSchBP_Sheet1.Cells[32, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc;
                        sprSchBP_Sheet1.Cells[33, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii;
                        sprSchBP_Sheet1.Cells[35, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC;
                        sprSchBP_Sheet1.Cells[36, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt;
                        sprSchBP_Sheet1.Cells[37, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow;
                        sprSchBP_Sheet1.Cells[38, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow;
                        sprSchBP_Sheet1.Cells[39, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct;
                        sprSchBP_Sheet1.Cells[40, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj;
                        sprSchBP_Sheet1.Cells[41, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts;
                        sprSchBP_Sheet1.Cells[42, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec;
                        // Only Section44AE and the total are copied from DeemedProfitBusUs.
                        sprSchBP_Sheet1.Cells[46, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE;
                        sprSchBP_Sheet1.Cells[47, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs;
                        sprSchBP_Sheet1.Cells[48, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec;
                        sprSchBP_Sheet1.Cells[49, iRow].Value = ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C;

                        // Speculative business results fill rows 51 to 54 only when
                        // SpecBusinessInc is present; otherwise those cells keep their previous
                        // values.
                        if (Information.IsNothing(ITR7.CorpScheduleBP.SpecBusinessInc) == false)
                        {
                            sprSchBP_Sheet1.Cells[51, iRow].Value = ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus;
                            sprSchBP_Sheet1.Cells[52, iRow].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA;
                            sprSchBP_Sheet1.Cells[53, iRow].Value = ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA;
                            sprSchBP_Sheet1.Cells[54, iRow].Value = ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus;
                        }

                        // Specified business results go to rows 56 to 61, with the 35AD deduction
                        // at row 60 between the interim and the final profit figures.
                        if (Information.IsNothing(ITR7.CorpScheduleBP.IncSpecifiedBusiness) == false)
                        {
                            sprSchBP_Sheet1.Cells[56, iRow].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus;
                            sprSchBP_Sheet1.Cells[57, iRow].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA;
                            sprSchBP_Sheet1.Cells[58, iRow].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD;
                            sprSchBP_Sheet1.Cells[59, iRow].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness;
                            sprSchBP_Sheet1.Cells[60, iRow].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD;
                            sprSchBP_Sheet1.Cells[61, iRow].Value = ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal;
                        }

                        // Row 63 takes IncChrgUnHdProftGain directly from the JSON, outside both
                        // of the optional business sections above.
                        sprSchBP_Sheet1.Cells[63, iRow].Value = ITR7.CorpScheduleBP.IncChrgUnHdProftGain;
                    }

                    // The set-off grid is filled only when SpeculativeInc is present; this check
                    // sits outside the BusinessIncOthThanSpec block, so it runs whenever
                    // CorpScheduleBP exists.
                    if (Information.IsNothing(ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc) == false)
                    {
                        // sprBPSetOff_Sheet1 uses fixed positions: row 3 takes LossSetOffOnBusLoss
                        // in column 3, rows 4 and 5 take the speculative and specified lines with
                        // income before set-off, loss set off and income after set-off in columns
                        // 2 to 4, and rows 6 and 7 take the total set off and the loss remaining,
                        // both in column 3.
                        sprBPSetOff_Sheet1.Cells[3, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss;
                        sprBPSetOff_Sheet1.Cells[4, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead;
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff;
                        sprBPSetOff_Sheet1.Cells[4, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff;
                        sprBPSetOff_Sheet1.Cells[5, 2].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead;
                        sprBPSetOff_Sheet1.Cells[5, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff;
                        sprBPSetOff_Sheet1.Cells[5, 4].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff;
                        sprBPSetOff_Sheet1.Cells[6, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus;
                        sprBPSetOff_Sheet1.Cells[7, 3].Value = ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus;
                    }
                }
            }
    }
}
