/*
 * Copies the ScheduleBFLA section of an ITR6 JSON object into this form: its edit flag goes to a
 * checkbox, and its figures go to the first sheet of the sprSetoffBfLosses spreadsheet.
 * ImportScheduleBFLA is a one-way import. It reads the object, writes control values and never
 * writes back to the JSON. Each income section's IncBFLA block fills one fixed sheet row, and
 * every section row uses the same field-to-column order. A totals row and a single closing cell
 * end the sheet. Sections that may be absent are checked for null first, and the rest are read
 * directly.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_26MainJson;
using System.Drawing.Printing;
using System.Drawing.Text;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the controls from ITR6.ScheduleBFLA. ITR6 is passed by ref but is only read here,
        /// so the caller's reference is never replaced. Cells are not written for a section that is
        /// null, for rows 2, 5, 9 and 10, or for unlisted columns, so they keep whatever the sheet
        /// held before the call. Importing into a sheet that already has data can therefore leave
        /// older values beside newly imported ones.
        /// </summary>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {

            // Operators.CompareString with textCompare false compares case-sensitively and returns
            // 0 on a match, so only an exact "Y" ticks the box. A "y", "N" or empty flag clears
            // it, and the VB runtime treats a null flag as empty. The checkbox is set in both
            // branches, so a previous import's state never carries over.
            if (Operators.CompareString(ITR6.ScheduleBFLA.BFLAEditFlag, "Y", false) == 0)
            {
                CBBFLAEditFlag.Checked = true;
            }
            else
            {
                CBBFLAEditFlag.Checked = false;
            }


            // When the schedule object is missing, none of the spreadsheet cells below are
            // written.
            if (!Information.IsNothing(ITR6.ScheduleBFLA))
            {
                // a is the sheet row index, held as a short and cast to int for the Cells indexer.
                // It is reassigned before each section, which gives a fixed layout: 0 HP, 1
                // BusProfExclSpecProf, 3 SpeculationIncome, 4 SpecifiedBusIncome, 6 to 8 the three
                // STCG sections, 11 LTCGDTAARate, 12 to 14 the other-source sections, 15
                // STCG20Per, 16 LTCG12_5Per, 17 totals and 18 the closing figure.
                short a = 0;
                // Column order for a section row: 1 IncOfCurYrUndHeadFromCYLA, 2
                // BFlossPrevYrUndSameHeadSetoff, 3 BFUnabsorbedDeprSetoff, 4 BFAllUs35Cl4Setoff, 5
                // IncOfCurYrAfterSetOffBFLosses. Column 0 is never written by this method.
                // Conversion.Val turns each value into a Double by reading only its leading
                // number, so "1500" becomes 1500 and an empty string becomes 0.
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                // BusProfExclSpecProf, like HP above, is read without a null check, so the import
                // relies on both being present in the JSON.
                a = 1;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                // a jumps from 1 to 3, so row 2 gets no value from this import.
                a = 3;
                // SpeculationIncome is optional. When it is null, the row-3 cells are left as they
                // were rather than being cleared to zero.
                if (!Information.IsNothing(ITR6.ScheduleBFLA.SpeculationIncome))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                // SpecifiedBusIncome gets the same guard and fills row 4 only when present.
                a = 4;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.SpecifiedBusIncome))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                a = 5;  // Loss from House Property owned and let out - has no input - so nothing is bought down from row 5

                // STCG30Per, STCGAppRate and STCGDTAARate fill rows 6, 7 and 8. They are read
                // without a null check, so these three sections are expected in every imported
                // schedule.
                a = 6;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                a = 7;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                a = 8;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                a = 9;  // No input so nothing is being bought forward to this row from current year losses

                a = 10;  // No input so nothing is being bought forward to this row from current year losses
                // Rows 9 and 10 are skipped, so LTCGDTAARate lands in row 11. It is read
                // unguarded, like the STCG rows above.
                a = 11;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                // Rows 12 to 14 write columns 1, 3, 4 and 5 only. Column 2 is not filled for these
                // sections, so it keeps its earlier content. OthSrcExclRaceHorse is read without a
                // null check.
                a = 12;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                // ProfitFrmRaceHorse is optional. When it is null, row 13 is skipped entirely.
                a = 13;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.ProfitFrmRaceHorse))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                // IncOSDTAA is guarded the same way and fills row 14 only when present.
                a = 14;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.IncOSDTAA))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                // STCG20Per and LTCG12_5Per fill rows 15 and 16. Both are guarded, and unlike rows
                // 12 to 14, both write all five columns.
                a = 15;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.STCG20Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                a = 16;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.LTCG12_5Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff);
                    this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                // The totals row reads TotalBFLossSetOff, which has its own field names rather
                // than an IncBFLA block. It fills only columns 3, 4 and 5, with TotBFLossSetoff,
                // TotUnabsorbedDeprSetoff and TotAllUs35cl4Setoff in that order, and it is read
                // without a null check.
                a = 17;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);

                // The last row takes one figure, IncomeOfCurrYrAftCYLABFLA, read straight off
                // ScheduleBFLA, into column 5 alone. Columns 1 to 4 of row 18 are left untouched.
                a = 18;
                this.sprSetoffBfLosses_Sheet1.Cells[(int)a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
