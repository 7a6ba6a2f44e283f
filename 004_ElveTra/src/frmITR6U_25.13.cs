/*
 * Loads the ScheduleBFLA section of an ITR6 return object into this form: one check box for its
 * edit flag, plus the spread sheet that shows how brought-forward losses are set off. Each income
 * category has a fixed row, and its five amounts go into columns 1 to 5 of that row. Every amount
 * passes through Conversion.Val, so each cell gets a Double. Some categories are optional and are
 * skipped when absent. The method only writes to the controls. It does not clear the sheet first,
 * so any cell it does not write keeps its earlier value.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads from the ITR6 object without reassigning it. The check box and the sheet are set
        /// from scratch on each call, except for cells this method never writes. Those include
        /// column 0, row 2, and column 2 of rows 12 to 14, which keep whatever the form already
        /// holds.
        /// </summary>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The && short-circuits, so BFLAEditFlag is read only when ScheduleBFLA exists.
            // CompareString with false as its third argument compares text exactly, case included.
            // It returns 0 only for an exact match, so "Y" checks the box, while "y", "N" or an
            // empty flag clear it.
            if (!Information.IsNothing(ITR6.ScheduleBFLA) && Operators.CompareString(ITR6.ScheduleBFLA.BFLAEditFlag, "Y", false)==0)
            {
                CBBFLAEditFlag.Checked = true;
            }
            else
            {
                // Clearing the box here matters when the form is reused. Without it, a box checked
                // by an earlier import would stay checked after loading a return that has no
                // ScheduleBFLA.
                CBBFLAEditFlag.Checked = false;
            }


            // When ScheduleBFLA is null, the method fills none of the sheet. Every cell keeps its
            // prior content, including values left by an earlier import.
            if (!Information.IsNothing(ITR6.ScheduleBFLA))
            {
                // a is the sheet row, and Cells takes the row first and the column second. Rows 0,
                // 1, 5 to 12, 17 and 18 are written unconditionally. Rows 3, 4 and 13 to 16 are
                // written only when their category object is present. Row 2 is never assigned by
                // this method.
                short a = 0;
                // Conversion.Val turns the field into a Double. If the value is text, Val reads
                // only its leading numeric part: "25000" gives 25000, "1,500" gives 1 because the
                // comma ends the number, and "abc" gives 0.
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 0, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 0, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff); // Row 0, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff); // Row 0, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 0, Column 5

                // Row 1 takes the same five IncBFLA fields, in the same column order as row 0,
                // from BusProfExclSpecProf.
                a = 1;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 1, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 1, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff); // Row 1, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff); // Row 1, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 1, Column 5

                // The row index jumps from 1 to 3, so row 2 sits between these two categories and
                // is left alone.
                a = 3;
                // SpeculationIncome is optional. When it is null, all of row 3 is skipped rather
                // than zeroed, so earlier values in that row stay visible.
                if (!Information.IsNothing(ITR6.ScheduleBFLA.SpeculationIncome))
                {
                    sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 3, Column 1
                    sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 3, Column 2
                    sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff); // Row 3, Column 3
                    sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff); // Row 3, Column 4
                    sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 3, Column 5
                }

                // Row 4 follows the same optional rule as row 3, this time keyed on
                // SpecifiedBusIncome.
                a = 4;
                if (!Information.IsNothing(ITR6.ScheduleBFLA.SpecifiedBusIncome))
                {
                    sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 4, Column 1
                    sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 4, Column 2
                    sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff); // Row 4, Column 3
                    sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff); // Row 4, Column 4
                    sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 4, Column 5
                }

                // Rows 5 to 8 hold the four short-term capital gain categories: STCG15Per,
                // STCG30Per, STCGAppRate and STCGDTAARate. Each is read without a presence check
                // and uses the same five-column layout.
                a = 5;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 5, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 5, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff); // Row 5, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff); // Row 5, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 5, Column 5

                a = 6;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 6, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 6, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff); // Row 6, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff); // Row 6, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 6, Column 5

                a = 7;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 7, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 7, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff); // Row 7, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff); // Row 7, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff); // Row 7, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 7, Column 5

                a = 8;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 8, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 8, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff); // Row 8, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff); // Row 8, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 8, Column 5

                // Rows 9 to 11 hold the long-term categories LTCG10Per, LTCG20Per and
                // LTCGDTAARate. They follow the same unconditional five-column pattern as rows 5
                // to 8.
                a = 9;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 9, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 9, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff); // Row 9, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff); // Row 9, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 9, Column 5

                a = 10;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 10, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 10, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff); // Row 10, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff); // Row 10, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 10, Column 5

                a = 11;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 11, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 11, Column 2
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff); // Row 11, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff); // Row 11, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 11, Column 5

                // Rows 12 to 14 fill only columns 1, 3, 4 and 5. BFlossPrevYrUndSameHeadSetoff is
                // never copied for these categories, so column 2 in these rows is not touched.
                a = 12;
                sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 12, Column 1
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff); // Row 12, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff); // Row 12, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 12, Column 5

                a = 13;
                // ProfitFrmRaceHorse is optional. When it is missing, row 13 is left as it was.
                if (!Information.IsNothing(ITR6.ScheduleBFLA.ProfitFrmRaceHorse))
                {
                    sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 13, Column 1
                    sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff); // Row 13, Column 3
                    sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff); // Row 13, Column 4
                    sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 13, Column 5
                }

                a = 14;
                // IncOSDTAA fills row 14 only when present, with the same four columns as rows 12
                // and 13.
                if (!Information.IsNothing(ITR6.ScheduleBFLA.IncOSDTAA))
                {
                    sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 14, Column 1
                    sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff); // Row 14, Column 3
                    sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff); // Row 14, Column 4
                    sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 14, Column 5
                }

                a = 15;
                // STCG20Per is placed at row 15, after the other-sources rows, not beside the
                // short-term rows 5 to 8. It fills all five columns only when the object exists.
                if (!Information.IsNothing(ITR6.ScheduleBFLA.STCG20Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 15, Column 1
                    sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 15, Column 2
                    sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff); // Row 15, Column 3
                    sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff); // Row 15, Column 4
                    sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 15, Column 5
                }


                a = 16;
                // LTCG12_5Per likewise takes row 16 rather than a slot beside rows 9 to 11. It is
                // skipped entirely when null.
                if (!Information.IsNothing(ITR6.ScheduleBFLA.LTCG12_5Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[a, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA); // Row 16, Column 1
                    sprSetoffBfLosses_Sheet1.Cells[a, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff); // Row 16, Column 2
                    sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff); // Row 16, Column 3
                    sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff); // Row 16, Column 4
                    sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses); // Row 16, Column 5
                }


                // Row 17 reads TotalBFLossSetOff rather than an IncBFLA block. It fills only
                // columns 3, 4 and 5, in that order, from TotBFLossSetoff, TotUnabsorbedDeprSetoff
                // and TotAllUs35cl4Setoff. Columns 1 and 2 of this row are not written.
                a = 17;
                sprSetoffBfLosses_Sheet1.Cells[a, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff); // Row 17, Column 3
                sprSetoffBfLosses_Sheet1.Cells[a, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff); // Row 17, Column 4
                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff); // Row 17, Column 5


                // Row 18 gets a single value in column 5. It is taken straight from
                // IncomeOfCurrYrAftCYLABFLA on ScheduleBFLA itself, not from a nested category
                // object.
                a = 18;

                sprSetoffBfLosses_Sheet1.Cells[a, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA); // Row 18, Column 5      
            }
        }
    }
}
