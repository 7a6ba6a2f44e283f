/*
 * Copies two schedules, ScheduleBFLA and ScheduleCYLA, from an already deserialized
 * ITR2U_24MainJson object into two FarPoint Spread sheets on the form, sprSetoffBfLosses_Sheet1
 * and sprCurrYearSetoff_Sheet1. Each method first checks that its schedule object exists. It then
 * writes one grid row per income head and a few total rows at fixed row and column indexes, so the
 * sheet layouts must match those positions exactly. Nothing is computed here: every figure, totals
 * included, comes straight from the JSON, and neither method reads the grids back. The object is
 * passed by ref but is only read, never reassigned.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf;
using BriteRex;
using BriteRex.API21;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using System.IO.Compression;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills sprSetoffBfLosses_Sheet1 from ScheduleBFLA. Rows 0 to 10 each take one income
        /// head, with column 1 from IncOfCurYrUndHeadFromCYLA, column 2 from
        /// BFlossPrevYrUndSameHeadSetoff and column 3 from IncOfCurYrAfterSetOffBFLosses. Rows 11
        /// and 12 take two totals. Each per-head value goes through Conversion.Val and then
        /// Conversions.ToString, so the cell receives a number as text: a property holding "2500"
        /// becomes the double 2500 and is written as "2500", while text with no leading digits
        /// becomes 0.
        /// </summary>
        private void ImportScheduleBFLA(ref ITR2U_24MainJson objJSon)
        {
            // Row index reused for each head block; it is a short, which widens implicitly to the
            // int the Cells indexer takes.
            short i;
            

            // Only the schedule itself is tested for null. Each head object below (Salary, HP and
            // so on) and its IncBFLA are dereferenced directly, so all of them must be present
            // whenever ScheduleBFLA is. When ScheduleBFLA is null, nothing is written and the
            // sheet keeps whatever it already held.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleBFLA))
            {

                i = 0;
                // Salary writes only columns 1 and 3; column 2 of row 0 is not touched, so that
                // cell keeps its existing content.
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                // Rows 1 to 8 follow one pattern, each writing all three columns from the head's
                // IncBFLA object: HP, then STCG15Per, STCG30Per, STCGAppRate, STCGDTAARate,
                // LTCG10Per, LTCG20Per and LTCGDTAARate. Reordering these blocks would move values
                // into other rows of the sheet.
                i = 1;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 2;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 3;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 4;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 5;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 6;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 7;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 8;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                //Other Sources (Excluding Race)
                i = 9;
                // Row 9, like row 0, skips column 2, so the sheet keeps its own content in that
                // cell. Of the two other-sources rows, only row 10 fills
                // BFlossPrevYrUndSameHeadSetoff.
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                //Other Sources (Race Horse)
                i = 10;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 11;
                // The two total rows use literal indexes and set Value instead of Text. The cells
                // therefore hold the double returned by Conversion.Val directly, instead of a
                // string the cell type has to parse. Row 11 receives TotBFLossSetoff in column 2
                // only.
                sprSetoffBfLosses_Sheet1.Cells[11, 2].Value = Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                // Row 12 gets a value only in column 3. IncomeOfCurrYrAftCYLABFLA sits directly on
                // ScheduleBFLA rather than under a head, and is taken as given, not summed from
                // the rows above.
                sprSetoffBfLosses_Sheet1.Cells[12, 3].Value = Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);

            }
        }

        /// <summary>
        /// Fills sprCurrYearSetoff_Sheet1 from ScheduleCYLA. The heads sit one row lower than on
        /// the other sheet, because row 0 holds the loss totals. Rows 1 to 11 hold the heads, row
        /// 12 holds the totals set off and row 13 the balances left. Columns 1 to 4 map to
        /// IncOfCurYrUnderThatHead, HPlossCurYrSetoff, OthSrcLossNoRaceHorseSetoff and
        /// IncOfCurYrAfterSetOff. Unlike the per-head cells of ScheduleBFLA, the per-head values
        /// here go to Conversions.ToString without Conversion.Val, so they are not turned into a
        /// double first.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR2U_24MainJson objJSon)
        {
            short i;


            // Same rule as the other schedule: a null ScheduleCYLA leaves the sheet untouched. A
            // non-null one requires every head object and its IncCYLA to be present, since they
            // are dereferenced without checks.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCYLA))
            {

                i = 1;
                // Because Val is not applied, a string property's text is written as it stands.
                // Non-numeric text is therefore not turned into 0 the way it is on the
                // ScheduleBFLA sheet.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);

                // The HP row writes columns 1, 3 and 4 only; column 2, HPlossCurYrSetoff, keeps
                // whatever the sheet already holds for this row.
                i = 2;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);

                // Rows 3 to 9 are the seven STCG and LTCG heads, in the same order as rows 2 to 8
                // of the other sheet, each writing all four columns.
                i = 3;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);

                i = 4;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);

                i = 5;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);

                i = 6;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);

                i = 7;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);

                i = 8;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);

                i = 9;
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);

                //Other Sources (Excluding Race)
                i = 10;
                // Row 10 writes columns 1, 2 and 4 and skips column 3,
                // OthSrcLossNoRaceHorseSetoff, mirroring how row 2 skips HPlossCurYrSetoff.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);

                //Other Sources (Race Horse)
                i = 11;
                // Row 11 writes all four columns, including OthSrcLossNoRaceHorseSetoff, which row
                // 10 leaves out.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);

                // The total and balance rows go back to Conversion.Val before ToString, so they
                // are converted like the other sheet's per-head cells. Unlike the totals of
                // ImportScheduleBFLA, they are written through Text rather than Value. Only
                // columns 2 and 3 are filled in rows 0, 12 and 13; row 0 takes the loss totals
                // from TotalCurYr.
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                // Row 12 takes the amounts set off from TotalLossSetOff, in the same two columns
                // as the loss totals in row 0.
                sprCurrYearSetoff_Sheet1.Cells[12, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                sprCurrYearSetoff_Sheet1.Cells[12, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                // Row 13 is read from LossRemAftSetOff, not derived as row 0 minus row 12. With
                // 50000 in row 0 and 30000 in row 12 of column 2, the cell shows whatever
                // BalHPlossCurYrAftSetoff holds, which is 20000 only if the JSON says so.
                sprCurrYearSetoff_Sheet1.Cells[13, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                sprCurrYearSetoff_Sheet1.Cells[13, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));

            }
        }

    }
}
