/*
 * Runs a two-schedule tax return form for one assessee and one assessment year. It loads the form,
 * keeps totals in text boxes up to date as grid cells and boxes change, fills tax-paid and TDS
 * grids from the database, and writes the return out as JSON. frmITR2_Load reads TaxDetails,
 * AssesseeInfo, ITOptions and the regime choice into form fields and TPITRMod1. It then fills the
 * form from a saved return file when one exists, or from the computation tables otherwise; in
 * import mode it saves to the computation and ends the application instead. Many handlers rebuild
 * a total from the whole grid on every edit, and several call each other with null arguments, so
 * one change can ripple through the other-sources figures. Almost every query goes through the
 * shared TPITRMod1.strsql string, which each step overwrites just before it runs its own query.
 */
using Application = System.Windows.Forms.Application;
using ElveTra.My.Resources;
using ElveTra.My;
using ElveTra;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Font = Microsoft.Office.Interop.Word.Font;
using Message = System.Windows.Forms.Message;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data.Common;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security;
using System.Windows.Forms;
using System.Xml.Serialization;
using System;

// Members that the files of frmITR2_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR2_24
    {

        /// <summary>
        /// Totals short- and long-term capital gains by rate from the entry grids. When ChkManual
        /// is checked, it also writes each rate bucket into the set-off grid: row 0 holds losses as
        /// positive numbers, and column 2 holds gains.
        /// </summary>
        private void CalculateTotalCG()
        {
            // These locals hold the rate buckets that are mirrored into the set-off grid. Each
            // short-term bucket except stcgApp is later replaced by a single assignment, so its
            // starting zero never reaches the result.
            double stcg15;
            double stcg30;
            double stcg20;
            double stcgApp;
            double ltcg10 = 0d;
            double ltcg20 = 0d;
            stcg15 = 0d;
            stcg20 = 0d;
            // stcgApp must be zero before the land loop below, because that loop adds into it
            // rather than assigning it.
            stcgApp = 0d;
            double adjustedLoss = 0d;
            double ltcg125 = 0d;
            stcg30 = 0d;
            double landLtcgTotal = 0d;
            // The land grid is summed from column 4 up to the last non-empty column, so blank
            // trailing columns are skipped. Conversion.Val turns blank or non-numeric cells into
            // 0, so empty cells add nothing.
            for (short lastCol = (short)(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1), col = 4; col <= lastCol; col = (short)unchecked((int)(col + 1)))
            {
                // Only row 12 is read from each land column. For example, columns 4, 5 and 6
                // holding 100, blank and 50 give stcgApp = 150 before the main-grid rows and
                // dblSTCGBuyBackShareApp are added.
                stcgApp += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[12, (int)col].Value));
            }

            // The shown STCG total subtracts row 57 and adds everything else, so it is not the
            // same as the sum of the four rate buckets below. For example, if row 10 col 4 is 100,
            // row 57 is 30 and all else is 0, the total is 70, while stcg15 is 100.
            this.txtTotalCGSTCG.Text = Conversions.ToString(stcgApp + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[12, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[52, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[58, 4].Value)));
            // stcgApp keeps the land-grid sum from the loop above and adds to it, so this line
            // must run after that loop.
            stcgApp = stcgApp + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[56, 4].Value)) + this.dblSTCGBuyBackShareApp;
            // Row 10 contributes column 5 here, but its column 4 goes to stcg15. The two columns
            // of that row are split between the 20% and 15% buckets.
            stcg20 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[14, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[54, 4].Value)) + this.dblSTCGBuyBackShare20;
            // stcg15 is rows 10, 13 and 53 of column 4 added together; for example 100, 0 and 40
            // give 140. Unlike the 20%, 30% and App buckets, it takes no buy-back field.
            stcg15 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[53, 4].Value));
            // Some rows feed only one side of the split. Rows 12, 52 and 58 reach the shown total
            // but no bucket, rows 13, 14 and 53 to 56 reach a bucket but not the total, and the
            // buy-back fields reach buckets only. The shown total and the bucket sum can therefore
            // differ even without row 57.
            stcg30 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[55, 4].Value)) + this.dblSTCGBuyBackShare30;

            // Row 0 is the loss row, with one column per bucket: columns 3 to 7 hold STCG 15, 20,
            // 30, App and the row-57 adjustment. Rows 1 to 5 of column 2 hold the matching gains.
            // Each bucket is cleared first, so a bucket that flips between gain and loss leaves no
            // stale value in the other cell.
            if (ChkManual.Checked == true)
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                // A negative bucket is stored as its magnitude in the loss row. For example,
                // stcg15 = -500 writes "500" to [0,3] and blanks [1,2]. Zero counts as a gain and
                // writes "0".
                if (stcg15 < 0.0)
                {
                    // The negation writes the magnitude as plain text. For stcg15 = -1250.5 the
                    // loss cell gets "1250.5".
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-stcg15);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stcg15);
                }

                // stcg20 uses loss column 4 and gain row 2. For example, stcg20 = 300 writes "300"
                // to [2,2] and leaves [0,4] blank.
                if (stcg20 < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-stcg20);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stcg20);
                }

                // stcg30 uses loss column 5 and gain row 3. A value of -75 puts "75" in [0,5].
                if (stcg30 < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-stcg30);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(stcg30);
                }

                // stcgApp includes the land-grid sum, so a large land loss can turn this bucket
                // negative. For example, land -400 with row 15 at 100 and every other part 0 gives
                // -300, written as "300" in [0,6].
                if (stcgApp < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-stcgApp);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(stcgApp);
                }

                // adjustedLoss is read directly from row 57, the same cell that is subtracted in
                // the STCG total. A negative value is shown as a loss and a positive one as a
                // gain.
                adjustedLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value));
                if (adjustedLoss < 0.0)
                {
                    // For example, row 57 holding -60 puts "60" in loss column 7 and leaves gain
                    // row 5 blank.
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-adjustedLoss);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    // A blank or zero row 57 lands here and writes "0" into [5,2], following the
                    // same zero-as-gain rule as the buckets.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(adjustedLoss);
                }


                // A positive adjustment with a zero shown STCG total clears every short-term
                // set-off cell written above. This compares the text just written to
                // txtTotalCGSTCG, so it must come after that assignment. The non-short-circuit &
                // evaluates both sides, which has no effect here.
                if (adjustedLoss > 0.0 & Conversion.Val(this.txtTotalCGSTCG.Text) == 0.0)
                {
                    // This runs only when the other added STCG cells exactly offset row 57. Row 57
                    // at 200 with all other cells blank gives a shown total of -200, which is not
                    // zero, so nothing is cleared. Row 57 at 200 against other cells summing to
                    // 200 gives 0, and everything written above is blanked.
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
            }

            // This is the same pattern as the STCG land loop. However, this loop runs to
            // ColumnCount rather than NonEmptyColumnCount, so every column from 4 onward is read.
            landLtcgTotal = 0.0;
            for (short lastCol = (short)(this.sprLTCGLand_Sheet1.ColumnCount - 1), col = 4; col <= lastCol; col = (short)unchecked((int)(col + 1)))
            {
                // Only row 15 of each column is read. Columns 4 and 5 holding 500 and 250 give
                // landLtcgTotal = 750, and any blank columns add 0.
                landLtcgTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCGLand_Sheet1.Cells[15, (int)col].Value));
            }

            // Row 156 is subtracted and everything else is added, in the same way as row 57 in the
            // STCG total.
            this.txtTotalLTCG.Text = Conversions.ToString(landLtcgTotal + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[23, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[39, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[60, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[90, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[112, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[122, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[139, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[147, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[150, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[157, 4].Value)));
            // ltcg10 reads nine rows of column 4 (40, 61, 74, 91, 93, 113, 123, 151 and 153) plus
            // dblLTCGBuyBackShare10. None of those rows appears in the txtTotalLTCG line above, so
            // this bucket never moves the shown total.
            ltcg10 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[40, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[61, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[74, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[91, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[93, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[113, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[123, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[151, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[153, 4].Value)) + this.dblLTCGBuyBackShare10;
            // The 12.5% bucket starts from the txtTotalAfter23July box, and the 20% bucket starts
            // from txtTotalBefore23July. Those text boxes must already be filled before this runs.
            ltcg125 = Conversion.Val(this.txtTotalAfter23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[25, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[41, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[62, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[75, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[92, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[114, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[124, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[141, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[149, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[152, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[154, 4].Value)) + this.dblLTCGBuyBackShare125;
            // Row 9 is counted in both txtTotalLTCG and ltcg20.
            ltcg20 = Conversion.Val(this.txtTotalBefore23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[24, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[73, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[140, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[148, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[155, 4].Value));

            // Long-term buckets use loss-row columns 8 to 11 (LTCG 10, 12.5, 20 and the row-156
            // adjustment) and gain rows 6 to 9 in column 2. They follow the same clear-then-fill
            // rule as the short-term block.
            if (ChkManual.Checked == true)
            {
                // Loss columns 8 to 11 and gain rows 6 to 9 are blanked in one pass. The
                // short-term cells written earlier in this call are left as they are.
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                // A negative ltcg10, for example -2000, writes "2000" to [0,8] and leaves [6,2]
                // blank.
                if (ltcg10 < 0.0)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-ltcg10);
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ltcg10);
                }

                // ltcg125 starts from txtTotalAfter23July, so a loss typed in that box can by
                // itself turn this bucket negative and move it to loss column 9.
                if (ltcg125 < 0.0)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-ltcg125);
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(ltcg125);
                }

                // ltcg20 adds txtTotalBefore23July, row 9 and five other rows. With the box at
                // 1000, row 9 at -1500 and the rest blank, the bucket is -500 and [0,10] shows
                // "500".
                if (ltcg20 < 0.0)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-ltcg20);
                    this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(ltcg20);
                }

                // adjustedLoss is reused here for row 156. The short-term value is no longer
                // needed once its block above is done.
                adjustedLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value));
                if (adjustedLoss < 0.0)
                {
                    // Unlike the other cells, this one and [9,2] are set through Value with a
                    // double instead of Text with a string.
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = (-adjustedLoss);
                    this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    // A zero or blank row 156 is stored in [9,2] as the number 0 through Value,
                    // not as text.
                    this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = adjustedLoss;
                }


                // A positive adjustment with a zero shown LTCG total clears all long-term set-off
                // cells. This must run after txtTotalLTCG is set.
                if (adjustedLoss > 0.0 & Conversion.Val(this.txtTotalLTCG.Text) == 0.0)
                {
                    // This is the same offset case as the short-term block. Row 156 at 300, with
                    // the land total and the other added rows summing to 300, gives a shown LTCG
                    // total of 0 and clears columns 8 to 11 and rows 6 to 9.
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                }
            }
        }

    /// <summary>
    /// Writes the return to a JSON file the user picks, then lists warnings about the data. It
    /// stops early when the stored revision count is above 10 or the license check on the return
    /// code fails. Otherwise it builds a default file name from the return type, deletes any file
    /// already at the chosen path, and calls GenerateJson and CheckJsonFileForValidation. It then
    /// runs a set of independent checks, each of which appends a line to one message. An exception
    /// is caught and logged under a fixed location label rather than escaping the click.
    /// </summary>
    private void PicGenerateJson_Click(object sender, EventArgs e)
    {
        SaveFileDialog saveFileDialog;
        // num collects column 1 of the AL17 grid, for the Schedule AL check that runs after the
        // file is written.
        double num = 0.0;
        // Inside this checked block, explicit narrowing casts throw OverflowException when out of
        // range. This covers the rounded revision count and the short row counts, and the
        // exception lands in the catch below. The counter increments opt out with unchecked.
        checked
        {
            try
            {
                // The revision query uses the shared strsql field, which later queries in this
                // method overwrite, so its text does not survive past this check.
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                // The stored revision count is compared against a cap of 10. Once it goes above
                // 10, no upload file is generated.
                if ((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
                {
                    // The handler returns right after this message, so neither the license check
                    // nor the save dialog is reached.
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Northwind Tax Solutions - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

                // A false result from CheckFreeLicense for the selected return code ends the
                // handler without a message from this method.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                {
                    return;
                }
                // blnSaveReturn is false during this export and true during PicSave_Click. Those
                // are the two paths in this file that call GenerateJson.
                blnSaveReturn = false;
                saveFileDialog = new SaveFileDialog();
                // The XMLFolder option sets the starting folder only when it exists in dtOption
                // and the folder is on disk; otherwise the dialog uses its default.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                {
                    // frmITR2_Load fills dtOption from ITOptions, and this lookup reads that
                    // table. The same Select is evaluated three times, once for each test and once
                    // for the value.
                    saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }
                saveFileDialog.Filter = "JSon files (*.json)|*.json|All files (*.*)|*.*";
                saveFileDialog.FilterIndex = 0;
                // The ERI naming takes precedence over the return type. The other names are built
                // as assessee name, PAN, the form digit 2, a letter chosen by the SelectedIndex of
                // cboReturnType, and the first four characters of the assessment year.
                if (chkERI.Checked)
                {
                    // The ERI name uses only the PAN and the year. With strAY starting "2024", it
                    // is the PAN followed by "_ITR-2_2024_N_0001", and the assessee name is not
                    // used.
                    saveFileDialog.FileName = txtPAN.Text + "_ITR-2_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                }
                else if (cboReturnType.SelectedIndex == 1)
                {
                    // This reads row 0 of dtAssesseeInfo, so that table must already be filled; an
                    // empty table throws, and the catch below logs the error.
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    // Index 2 puts "2T" between the PAN and the year, for example
                    // "<name>_<PAN>2T2024". The underscore separates only the name from the PAN.
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    // Index 3 uses "2C" in the same place.
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2C" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    // Index 0, and any index the branches above do not name, gets just "2" before
                    // the year.
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2" + Strings.Left(TPITRMod1.strAY, 4);
                }
                // Cancelling writes no file and runs no checks, and strITRFile keeps whatever
                // value it held before.
                if (saveFileDialog.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }
                // strITRFile is the shared path that bwDitLogin_DoWork passes to the upload
                // object, so the most recent export is the file handed on there.
                TPITRMod1.strITRFile = saveFileDialog.FileName;
                // Any existing file at the chosen path is deleted before GenerateJson writes to
                // it, so nothing from an earlier file carries over.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
                }
                // GenerateJson's return value is ignored here, unlike in PicSave_Click, so
                // CheckJsonFileForValidation and the checks below run whatever it returns.
                GenerateJson(saveFileDialog.FileName);
                CheckJsonFileForValidation(1);
                // text gathers every warning. If it is still empty at the end, nothing is shown.
                string text = "";
                // The loop counters are short, so a sheet with more than 32767 non-empty rows
                // would overflow the cast. An empty sheet gives -1, and the loop body never runs.
                short num2 = (short)(sprSchAL17_Sheet1.NonEmptyRowCount - 1);
                short num3 = 0;
                while (true)
                {
                    short num4 = num3;
                    short num5 = num2;
                    if (num4 > num5)
                    {
                        break;
                    }
                    // Column 1 of every filled AL17 row is added. Rows holding 5000, blank and
                    // 2500 give num = 7500.
                    num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[num3, 1].Value));
                    num3 = (short)unchecked(num3 + 1);
                }
                // The Schedule AL warning needs all of these: no AL total, no AL17 amounts, no
                // immovable-asset rows, and total income above 1E+07.
                if (!(Conversion.Val(txtScheduleAL.Text) != 0.0 || num != 0.0) && sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 && Conversion.Val(txtBalanceTotalIncome.Text) > 1E+07)
                {
                    // This is the first check, so it assigns text rather than appending to it.
                    text = "#. Total Income is greater than 1 cr, but Schedule AL is not Fill.\r\n";
                }
                // This warns when interest was calculated for a different month than the filing
                // date. It applies only to an original return with no receipt number, where both
                // dates parse.
                if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") && Operators.CompareString(txtReceiptNo.Text.Trim(), "", TextCompare: false) == 0 && Information.IsDate(mskFormDate.Text) && Operators.CompareString(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), TextCompare: false) != 0)
                {
                    // Only the month part of the two dates is compared, so two dates in the same
                    // month of different years raise no warning.
                    text = text + "#. Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
                }
                // The 234F warning uses a gross total income threshold of 300000 under the new
                // regime and 250000 otherwise. It applies only to an original return whose return
                // code starts with "12-".
                if (blnNewTaxRegime)
                {
                    // The & evaluates both string comparisons, then && short-circuits the rest.
                    // For example, a gross total income of 280000 gives no warning under the new
                    // regime, but the same amount does under the old one, whose limit is 250000.
                    if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotalIncome.Text) > 300000.0 && Conversion.Val(txtInt234F.Text) == 0.0)
                    {
                        text += "#. Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                    }
                }
                else if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotalIncome.Text) > 250000.0 && Conversion.Val(txtInt234F.Text) == 0.0)
                {
                    text += "#. Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }
                // This loop goes over each filled bank row and queries only the rows marked "Yes"
                // in column 3.
                short num6 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                short num7 = 0;
                while (true)
                {
                    short num8 = num7;
                    short num9 = num6;
                    if (num8 > num9)
                    {
                        break;
                    }
                    // The "Yes" test is exact and case-sensitive, so a cell reading "yes" or "
                    // Yes" is not queried.
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[num7, 3].Text, "Yes", TextCompare: false) == 0)
                    {
                        // The account number is escaped before it goes into the SQL. The query
                        // looks for any other assessee holding the same refund account, and a
                        // non-empty name adds a warning.
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + MySqlHelper.EscapeString(Strings.Trim(sprSchBA_Sheet1.Cells[num7, 2].Text)) + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                        string text2 = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        if (Operators.CompareString(text2.ToString(), "", TextCompare: false) != 0)
                        {
                            // The message quotes the returned name and ends without a line break,
                            // so the next warning is joined directly after it.
                            text = text + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + text2.ToString() + "' please check.";
                        }
                    }
                    num7 = (short)unchecked(num7 + 1);
                }
                // The cell pairs are fixed positions on the capital-gains sheets. The first cell
                // is the cost row and the second is the consideration row of the same item, so
                // moving rows on those sheets means updating these indexes.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[7, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 4].Value)) == 0.0)
                {
                    // For example, row 7 at 150000 with row 1 blank adds this message. This and
                    // the capital-gains messages below also end without a line break.
                    text += "#. In Schedule CG (STCG) SrNo 2, Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[11, 4].Value)) == 0.0)
                {
                    // Rows 16 and 11 form the second short-term pair.
                    text += "#.In Schedule CG (STCG) SrNo 3, Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, 4].Value)) == 0.0)
                {
                    // The land grid pair is rows 10 and 4 in column 4.
                    text += "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[6, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 4].Value)) == 0.0)
                {
                    // The two pairs on the main LTCG grid, rows 6 and 1 and rows 16 and 11, add
                    // the same message text, so it can appear twice.
                    text += "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[16, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[11, 4].Value)) == 0.0)
                {
                    text += "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                // A line is added when chargeable salary is above gross salary. Gross 400000
                // against chargeable 450000 adds it, while a chargeable amount of 0 never does.
                if (Conversion.Val(txtTotalGrossSalary.Text) < Conversion.Val(txtIncChargableSal.Text) && Conversion.Val(txtIncChargableSal.Text) > 0.0)
                {
                    text = text + "Amount of salary disclosed in Schedule S(Salary Details) (" + txtTotalGrossSalary.Text + ") is less than Salary reported in Schedule TDS1. (" + Conversion.Val(txtIncChargableSal.Text) + ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details).";
                }

                // The 234F checks above look for a "12-" prefix; this one only needs "12". It also
                // adds its line whatever the regime flag holds, as long as the combo text is
                // exactly "No".
                if (cboReturnCode.Text.StartsWith("12") && Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
                {
                    text += "#.Old Tax Regime not applicable if Return filing after due date.";
                }
                // All the warnings are collected into one string and shown together. This happens
                // after the file has been written, so none of them stops generation.
                if (Operators.CompareString(text, "", TextCompare: false) != 0)
                {
                    TPITRMod1.ShowErrorMessage(text);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // The exception is registered with ProjectData, logged under this fixed label,
                // reported and then cleared. It therefore does not propagate out of the click
                // handler.
                string esLoc = "frmITR2 - PicGenerateXML_Click";
                ClsError.LogError(ref esLoc);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }

    /// <summary>
    /// Asks for a .Json file, clears the form and fills it from that file. Cancelling returns
    /// before ClearForm, so the current data stays on screen.
    /// </summary>
    private void PicImportXML_Click(object sender, EventArgs e)
    {
        try
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.DefaultExt = ".Json";
            openFileDialog.Filter = "Json File (*.Json)|*.Json";
            if (openFileDialog.ShowDialog() == DialogResult.Cancel)
            {
                return;
            }
            // The form is cleared before the file is read, not after, so the values left on screen
            // are the ones the import writes.
            ClearForm();
            ImportFromJson(openFileDialog.FileName);
            // The caption tells the user the screen now reflects a chosen file. frmITR2_Load uses
            // the other two captions, "Filled from Saved Data" and "Filled from Computation".
            lblFillFrom.Text = "Filled From Json File";
            lblFillFrom.ForeColor = Color.Blue;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            // The catch here follows the same register, log, report and clear sequence as the
            // export handler.
            string esLoc = "frmITR3 - PicImportXML_Click";
            ClsError.LogError(ref esLoc);
            ClsError.ReportErrors();
            ProjectData.ClearProjectError();
        }
    }

        /// <summary>
        /// Saves the return as JSON in the ITR folder under DBPath, with a name suffix picked from
        /// the return type. When blnSaveinDB is set, it also stores that file through
        /// clsSaveXMLtoDB. It sets blnSaveReturn to true, where the export sets it to false.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                blnSaveReturn = true;
                // An empty DBPath stops the save with a prompt, and no folder or file is touched.
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                string strPath, strFName;
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // A revised return gets the suffix "R". For strITRName "ITR-2", assessee 57
                    // and year text Y, the path is "<DBPath>\ITR\ITR-2 57 YR", with no extension.
                    strFName = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // Rectification uses the suffix "I", and the defective-return type uses "D".
                    strFName = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strFName = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
                }
                else
                {
                    // An original return, and any type the branches above do not name, gets no
                    // suffix. This is the same name frmITR2_Load builds in streReturnFile, so a
                    // saved original is what Load finds and imports next time.
                    strFName = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
                }
                strPath = TPITRMod1.DBPath + @"\ITR";
                // The ITR folder is created on the first save if it does not exist yet.
                if (Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strPath) == false)
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strPath);
                // An existing file of the same name is deleted first, so each save replaces the
                // previous one.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFName) == true)
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFName);

                // Only this path checks GenerateJson's result. A false result shows an error
                // message, but the database copy and the caption below still go ahead.
                if (GenerateJson(strFName) == false)
                    TPITRMod1.ShowErrorMessage("");
                if (TPITRMod1.blnSaveinDB)
                {
                    var ds = new clsSaveXMLtoDB();
                    // The copy is stored under the tag "ITR2", the same tag frmITR2_Load passes to
                    // OpenDBfiles, so the stored file can be found again when the form opens.
                    ds.savefilestoDB("ITR2", strFName);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = System.Drawing.Color.Red;
            }

            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception Excep = ex;
                // Excep holds the caught exception, and the logging sequence matches the other
                // handlers in this file.
                string strProcName = "frmITR3 - PicSave_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// The fields from here to _txttotVDA hold the control instances. Code in this file reaches
        /// them by the same names without the underscore, as the ChkManual property further down
        /// does with _ChkManual.
        /// </summary>
        private CheckBox _ChkuploadITR;

        private FarPoint.Win.Spread.FpSpread _FpSpread1;

        private global::System.Windows.Forms.Label _Label1;

        private Label _Label102;

        private System.Windows.Forms.Label _Label111;

        private Label _Label112;

        private Label _Label122;

        private Label _Label123;

        private System.Windows.Forms.Label _Label127;

        private System.Windows.Forms.Label _Label128;

        private Label _Label129;

        private Label _Label130;

        private Label _Label132;

        private Label _Label133;

        private Label _Label134;

        private Label _Label135;

        private Label _Label136;

        private Label _Label137;

        private Label _Label138;

        private System.Windows.Forms.Label _Label139;

        private System.Windows.Forms.Label _Label140;

        private Label _Label141;

        private System.Windows.Forms.Label _Label142;

        private System.Windows.Forms.Label _Label143;

        private Label _Label144;

        private Label _Label145;

        private Label _Label146;

        private Label _Label147;

        private Label _Label148;

        private Label _Label149;

        private Label _Label150;

        private Label _Label151;

        private Label _Label152;

        private Label _Label153;

        private Label _Label154;

        private Label _Label155;

        private Label _Label156;

        private Label _Label157;

        private Label _Label158;

        private Label _Label159;

        private System.Windows.Forms.Label _Label16;

        private Label _Label160;

        private Label _Label161;

        private System.Windows.Forms.Label _Label162;

        private System.Windows.Forms.Label _Label164;

        private System.Windows.Forms.Label _Label165;

        private global::System.Windows.Forms.Label _Label166;

        private System.Windows.Forms.Label _Label167;

        private System.Windows.Forms.Label _Label168;

        private System.Windows.Forms.Label _Label169;

        private System.Windows.Forms.Label _Label170;

        private System.Windows.Forms.Label _Label171;

        private System.Windows.Forms.Label _Label172;

        private System.Windows.Forms.Label _Label173;

        private Label _Label174;

        private Label _Label175;

        private System.Windows.Forms.Label _Label176;

        private Label _Label177;

        private Label _Label178;

        private Label _Label179;

        private Label _Label180;

        private Label _Label188;

        private Label _Label189;

        private global::System.Windows.Forms.Label _Label190;

        private global::System.Windows.Forms.Label _Label191;

        private global::System.Windows.Forms.Label _Label192;

        private System.Windows.Forms.Label _Label197;

        private Label _Label198;

        private System.Windows.Forms.Label _Label199;

        private Label _Label200;

        private System.Windows.Forms.Label _Label201;

        private Label _Label202;

        private Label _Label203;

        private System.Windows.Forms.Label _Label204;

        private System.Windows.Forms.Label _Label205;

        private System.Windows.Forms.Label _Label206;

        private System.Windows.Forms.Label _Label207;

        private Label _Label208;

        private System.Windows.Forms.Label _Label209;

        private Label _Label210;

        private Label _Label211;

        private Label _Label212;

        private Label _Label213;

        private Label _Label214;

        private Label _Label215;

        private Label _Label216;

        private Label _Label217;

        private global::System.Windows.Forms.Label _Label218;

        private global::System.Windows.Forms.Label _Label219;

        private global::System.Windows.Forms.Label _Label221;

        private global::System.Windows.Forms.Label _Label222;

        private Label _Label223;

        private Label _Label224;

        private global::System.Windows.Forms.Label _Label225;

        private global::System.Windows.Forms.Label _Label226;

        private global::System.Windows.Forms.Label _Label227;

        private Label _Label228;

        private Label _Label229;

        private System.Windows.Forms.Label _Label23;

        private Label _Label230;

        private System.Windows.Forms.Label _Label231;

        private global::System.Windows.Forms.Label _Label232;

        private global::System.Windows.Forms.Label _Label233;

        private System.Windows.Forms.Label _Label234;

        private Label _Label235;

        private Label _Label236;

        private Label _Label237;

        private Label _Label238;

        private Label _Label239;

        private Label _Label240;

        private Label _Label241;

        private Label _Label242;

        private Label _Label243;

        private Label _Label244;

        private Label _Label245;

        private Label _Label246;

        private Label _Label247;

        private Label _Label248;

        private Label _Label249;

        private Label _Label250;

        private Label _Label251;

        private Label _Label252;

        private Label _Label253;

        private Label _Label254;

        private Label _Label255;

        private Label _Label256;

        private Label _Label257;

        private Label _Label258;

        private Label _Label259;

        private Label _Label260;

        private Label _Label261;

        private Label _Label262;

        private Label _Label263;

        private Label _Label264;

        private Label _Label265;

        private Label _Label266;

        private Label _Label267;

        private Label _Label268;

        private Label _Label269;

        private global::System.Windows.Forms.Label _Label27;

        private Label _Label270;

        private Label _Label271;

        private Label _Label272;

        private Label _Label273;

        private Label _Label274;

        private System.Windows.Forms.Label _Label275;

        private System.Windows.Forms.Label _Label276;

        private System.Windows.Forms.Label _Label277;

        private System.Windows.Forms.Label _Label278;

        private Label _Label279;

        private global::System.Windows.Forms.Label _Label28;

        private Label _Label280;

        private Label _Label281;

        private Label _Label282;

        private System.Windows.Forms.Label _Label283;

        private Label _Label284;

        private Label _Label285;

        private Label _Label286;

        private Label _Label287;

        private System.Windows.Forms.Label _Label288;

        private Label _Label289;

        private global::System.Windows.Forms.Label _Label29;

        private System.Windows.Forms.Label _Label290;

        private System.Windows.Forms.Label _Label291;

        private System.Windows.Forms.Label _Label292;

        private Label _Label293;

        private Label _Label294;

        private Label _Label295;

        private System.Windows.Forms.Label _Label296;

        private Label _Label297;

        private Label _Label298;

        private System.Windows.Forms.Label _Label299;

        private global::System.Windows.Forms.Label _Label30;

        private System.Windows.Forms.Label _Label300;

        private System.Windows.Forms.Label _Label301;

        private System.Windows.Forms.Label _Label302;

        private System.Windows.Forms.Label _Label303;

        private System.Windows.Forms.Label _Label304;

        private System.Windows.Forms.Label _Label305;

        private System.Windows.Forms.Label _Label307;

        private System.Windows.Forms.Label _Label308;

        private System.Windows.Forms.Label _Label309;

        private global::System.Windows.Forms.Label _Label31;

        private Label _Label310;

        private System.Windows.Forms.Label _Label311;

        private Label _Label312;

        private System.Windows.Forms.Label _Label313;

        private Label _Label314;

        private System.Windows.Forms.Label _Label315;

        private System.Windows.Forms.Label _Label316;

        private System.Windows.Forms.Label _Label317;

        private Label _Label318;

        private System.Windows.Forms.Label _Label319;

        private global::System.Windows.Forms.Label _Label32;

        private Label _Label320;

        private System.Windows.Forms.Label _Label321;

        private Label _Label322;

        private System.Windows.Forms.Label _Label323;

        private System.Windows.Forms.Label _Label324;

        private System.Windows.Forms.Label _Label325;

        private System.Windows.Forms.Label _Label326;

        private System.Windows.Forms.Label _Label327;

        private System.Windows.Forms.Label _Label328;

        private System.Windows.Forms.Label _Label329;

        private global::System.Windows.Forms.Label _Label33;

        private System.Windows.Forms.Label _Label330;

        private System.Windows.Forms.Label _Label331;

        private System.Windows.Forms.Label _Label333;

        private Label _Label334;

        private Label _Label335;

        private Label _Label336;

        private System.Windows.Forms.Label _Label337;

        private Label _Label338;

        private System.Windows.Forms.Label _Label339;

        private Label _Label340;

        private Label _Label341;

        private Label _Label342;

        private Label _Label343;

        private Label _Label344;

        private Label _Label345;

        private Label _Label346;

        private Label _Label347;

        private Label _Label348;

        private Label _Label349;

        private Label _Label35;

        private Label _Label350;

        private Label _Label351;

        private Label _Label352;

        private Label _Label353;

        private Label _Label354;

        private Label _Label36;

        private Label _Label37;

        private Label _Label379;

        private Label _Label38;

        private Label _Label380;

        private Label _Label381;

        private Label _Label382;

        private Label _Label383;

        private Label _Label384;

        private Label _Label385;

        private Label _Label386;

        private Label _Label387;

        private Label _Label388;

        private Label _Label389;

        private Label _Label39;

        private Label _Label390;

        private Label _Label391;

        private Label _Label392;

        private System.Windows.Forms.Label _Label393;

        private System.Windows.Forms.Label _Label394;

        private System.Windows.Forms.Label _Label395;

        private System.Windows.Forms.Label _Label396;

        private Label _Label397;

        private Label _Label398;

        private Label _Label399;

        private global::System.Windows.Forms.Label _Label4;

        private Label _Label40;

        private Label _Label401;

        private Label _Label402;

        private Label _Label403;

        private Label _Label404;

        private Label _Label405;

        private Label _Label407;

        private Label _Label408;

        private Label _Label409;

        private Label _Label41;

        private Label _Label410;

        private Label _Label411;

        private Label _Label412;

        private Label _Label413;

        private Label _Label414;

        private Label _Label415;

        private Label _Label42;

        private System.Windows.Forms.Label _Label422;

        private System.Windows.Forms.Label _Label423;

        private System.Windows.Forms.Label _Label424;

        private System.Windows.Forms.Label _Label425;

        private Label _Label429;

        private Label _Label43;

        private Label _Label44;

        private System.Windows.Forms.Label _Label446;

        private Label _Label45;

        private System.Windows.Forms.Label _Label450;

        private System.Windows.Forms.Label _Label451;

        private System.Windows.Forms.Label _Label452;

        private System.Windows.Forms.Label _Label453;

        private System.Windows.Forms.Label _Label454;

        private System.Windows.Forms.Label _Label455;

        private System.Windows.Forms.Label _Label456;

        private System.Windows.Forms.Label _Label457;

        private System.Windows.Forms.Label _Label458;

        private System.Windows.Forms.Label _Label459;

        private Label _Label46;

        private System.Windows.Forms.Label _Label460;

        private System.Windows.Forms.Label _Label461;

        private System.Windows.Forms.Label _Label462;

        private System.Windows.Forms.Label _Label463;

        private System.Windows.Forms.Label _Label464;

        private System.Windows.Forms.Label _Label465;

        private System.Windows.Forms.Label _Label466;

        private System.Windows.Forms.Label _Label467;

        private System.Windows.Forms.Label _Label468;

        private System.Windows.Forms.Label _Label469;

        private Label _Label47;

        private System.Windows.Forms.Label _Label470;

        private System.Windows.Forms.Label _Label471;

        private System.Windows.Forms.Label _Label472;

        private System.Windows.Forms.Label _Label473;

        private System.Windows.Forms.Label _Label474;

        private System.Windows.Forms.Label _Label475;

        private System.Windows.Forms.Label _Label476;

        private System.Windows.Forms.Label _Label477;

        private Label _Label48;

        private System.Windows.Forms.Label _Label480;

        private Label _Label49;

        private global::System.Windows.Forms.Label _Label5;

        private Label _Label50;

        private Label _Label51;

        private Label _Label52;

        private Label _Label54;

        private Label _Label55;

        private Label _Label56;

        private Label _Label57;

        private Label _Label58;

        private Label _Label59;

        private System.Windows.Forms.Label _Label6;

        private Label _Label60;

        private Label _Label61;

        private System.Windows.Forms.Label _Label64;

        private global::System.Windows.Forms.Label _Label7;

        private global::System.Windows.Forms.Label _Label8;

        private Label _Label85;

        private global::System.Windows.Forms.Label _Label9;

        private LinkLabel _LinkLabel1;

        private Panel _Panel1;

        private Panel _Panel3;

        private PictureBox _PicDSC;

        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        private System.Windows.Forms.PictureBox _PicGenerateJson;

        private System.Windows.Forms.PictureBox _PicImportJson;

        private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

        private System.Windows.Forms.PictureBox _PicPreview;

        private System.Windows.Forms.PictureBox _PicPrint;

        private System.Windows.Forms.PictureBox _PicSave;

        private System.Windows.Forms.PictureBox _PicUploadReturn;

        private System.Windows.Forms.PictureBox _PicValidateData;

        private TabControl _TabControl1;

        private global::System.Windows.Forms.TabPage _TabPage1;

        private TabPage _TabPage10;

        private TabPage _TabPage11;

        private TabPage _TabPage12;

        private TabPage _TabPage13;

        private TabPage _TabPage14;

        private global::System.Windows.Forms.TabPage _TabPage15;

        private global::System.Windows.Forms.TabPage _TabPage16;

        private TabPage _TabPage2;

        private TabPage _TabPage20;

        private TabPage _TabPage21;

        private TabPage _TabPage22;

        private System.Windows.Forms.TabPage _TabPage23;

        private System.Windows.Forms.TabPage _TabPage24;

        private TabPage _TabPage3;

        private TabPage _TabPage4;

        private TabPage _TabPage5;

        private TabPage _TabPage6;

        private TabPage _TabPage7;

        private TabPage _TabPage8;

        private TabPage _TabPage9;

        private System.Windows.Forms.TextBox _TextBox1;

        private TextBox _TextBox12;

        private TextBox _TextBox13;

        private TextBox _TextBox14;

        private System.Windows.Forms.TextBox _TextBox3;

        private ToolTip _ToolTip1;

        private System.Windows.Forms.Button _btnCGBuyer;

        private Button _btnITRDetails;

        private Button _btnLTCG1;

        private Button _btnLTCG7;

        private Button _btnLTCG8;

        private Button _btnNext;

        private Button _btnPrev;

        private Button _btnSTCG1;

        private Button _btnSTCG2;

        private System.Windows.Forms.Button _btnSTCGLand;

        private Button _btnSal171;

        private Button _btnSal172;

        private Button _btnSal173;

        private Button _btnSaveToComputation;

        private Button _btnTenantDetails;

        private ComboBox _cbo80DDBType;

        private System.Windows.Forms.ComboBox _cbo80DDType;

        private ComboBox _cbo80UType;

        private System.Windows.Forms.ComboBox _cboBenefitUs115HFlg;

        private ComboBox _cboCapacity;

        private global::System.Windows.Forms.ComboBox _cboCivilCode;

        private global::System.Windows.Forms.ComboBox _cboCountry;

        private ComboBox _cboDiposited1Crore;

        private ComboBox _cboDirector;

        private ComboBox _cboElectric;

        private System.Windows.Forms.ComboBox _cboFiiFpiFlag;

        private System.Windows.Forms.ComboBox _cboITRDueDate;

        private ComboBox _cboNonResJuri;

        private System.Windows.Forms.ComboBox _cboOutNewTax;

        private ComboBox _cboParentsSeniorCitizenFlag;

        private ComboBox _cboRep;

        private System.Windows.Forms.ComboBox _cboRepCapacity;

        private global::System.Windows.Forms.ComboBox _cboResStatus;

        private global::System.Windows.Forms.ComboBox _cboReturnCode;

        private ComboBox _cboSeniorCitizenFlag;

        private ComboBox _cboSevenProvo;

        private global::System.Windows.Forms.ComboBox _cboStatus;

        private ComboBox _cboSubResident;

        private ComboBox _cboTravelExpenses;

        private ComboBox _cboUnlisted;

        private global::System.Windows.Forms.ComboBox _cboYNOutsideIndia;

        private System.Windows.Forms.CheckBox _chkERI;

        private CheckBox _chkEditGCSetoff;

        private CheckBox _chkPDF;

        private CheckBox _chkprintdate;

        private Button _cmdDetailsOfCoOwner;

        private global::System.Windows.Forms.GroupBox _grbCoOwnProperty;

        private GroupBox _grbITRDetails;

        private System.Windows.Forms.GroupBox _grbLTCGBuyer;

        private System.Windows.Forms.GroupBox _grbSTCGBuyer;

        private System.Windows.Forms.GroupBox _grbSal171;

        private GroupBox _grbSal172;

        private GroupBox _grbSal173;

        private GroupBox _grbTenant;

        private Label _lblDITLogin;

        private global::System.Windows.Forms.Label _lblFillFrom;

        private System.Windows.Forms.Label _lblITR2;

        private ToolStripMenuItem _mnuDeleteRow;

        private ToolStripMenuItem _mnuInsertRow;

        private ContextMenuStrip _mnuOption;

        private ToolStripMenuItem _mnuPreview;

        private ToolStripMenuItem _mnuPrint;

        private global::System.Windows.Forms.MaskedTextBox _mskDOB;

        private MaskedTextBox _mskFormDate;

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;

        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        private global::System.Windows.Forms.TextBox _mskReprPAN;

        private global::System.Windows.Forms.MaskedTextBox _mskRetDate;

        private System.Windows.Forms.PictureBox _picValidateJson;

        private PictureBox _piclocknewregime;

        private Panel _pnlLTCG1;

        private Panel _pnlLTCG7;

        private Panel _pnlLTCG8;

        private Panel _pnlSTCG1;

        private Panel _pnlSTCG2;

        private FarPoint.Win.Spread.FpSpread _spr80DD;

        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGA;

        private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80U;

        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBankForeign;

        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

        private FpSpread _sprCG112A;

        private SheetView _sprCG112A_Sheet1;

        private FpSpread _sprCG115AD;

        private SheetView _sprCG115AD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction115F;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction115F_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54B;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54B_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54F;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54F_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        private FpSpread _sprDeduct7;

        private SheetView _sprDeduct7_Sheet1;

        private FpSpread _sprDeduct8;

        private SheetView _sprDeduct8_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEIagri;

        private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprESOP;

        private FarPoint.Win.Spread.SheetView _sprESOP_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        private FpSpread _sprHouseProperty;

        /// <summary>
        /// CalculateTotalCG does not read this sheet, but frmITR2_Load treats it as one property
        /// per column, putting the state list on row 2 and the country list on row 20.
        /// </summary>
        private SheetView _sprHouseProperty_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        private global::FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2Sch5A;

        private global::FarPoint.Win.Spread.SheetView _sprITR2Sch5A_Sheet1;

        private FpSpread _sprITR2SchFAG;

        private SheetView _sprITR2SchFAG_Sheet1;

        private FpSpread _sprITRDetails;

        private SheetView _sprITRDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprImmovableAsset;

        private FarPoint.Win.Spread.SheetView _sprImmovableAsset_Sheet1;

        private FpSpread _sprLTCG;

        private FarPoint.Win.Spread.FpSpread _sprLTCGBuyer;

        private FarPoint.Win.Spread.SheetView _sprLTCGBuyer_Sheet1;

        private FpSpread _sprLTCGDeduct1;

        private SheetView _sprLTCGDeduct1_Sheet1;

        private FpSpread _sprLTCGLand;

        /// <summary>
        /// This sheet is read column by column from index 4 onward: row 15 in CalculateTotalCG, and
        /// rows 4 and 10 of column 4 in the export check.
        /// </summary>
        private SheetView _sprLTCGLand_Sheet1;

        /// <summary>
        /// CalculateTotalCG and the export checks read this sheet by fixed row indexes in column 4.
        /// Inserting rows above those indexes changes what the totals and buckets add.
        /// </summary>
        private SheetView _sprLTCG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        private FpSpread _sprOSOther;

        private SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSPTISI;

        private FarPoint.Win.Spread.SheetView _sprOSPTISI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOtherAllowanceDetails;

        private FarPoint.Win.Spread.SheetView _sprOtherAllowanceDetails_Sheet1;

        private FpSpread _sprOtherExemptDetails;

        private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        private FpSpread _sprPTI;

        private SheetView _sprPTI_Sheet1;

        private FpSpread _sprSTCG;

        private FpSpread _sprSTCG1;

        private SheetView _sprSTCG1_Sheet1;

        private FpSpread _sprSTCG2;

        private SheetView _sprSTCG2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSTCGBuyer;

        private FarPoint.Win.Spread.SheetView _sprSTCGBuyer_Sheet1;

        private FpSpread _sprSTCGLand;

        /// <summary>
        /// Row 12 of each column, from 4 up to the last non-empty column, feeds both stcgApp and
        /// the shown STCG total.
        /// </summary>
        private SheetView _sprSTCGLand_Sheet1;

        /// <summary>
        /// This sheet is read by fixed row indexes in column 4, with column 5 used only on row 10.
        /// Rows 1, 7, 11 and 16 are also read by the export checks.
        /// </summary>
        private SheetView _sprSTCG_Sheet1;

        private FpSpread _sprSal172;

        private SheetView _sprSal172_Sheet1;

        private FpSpread _sprSal173;

        private SheetView _sprSal173_Sheet1;

        private FpSpread _sprSalary;

        /// <summary>
        /// Column 16 takes the shared state drop-down, and column 13 is handed to
        /// FillEmployerCategory when the form loads.
        /// </summary>
        private SheetView _sprSalary_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAL17;

        /// <summary>
        /// Column 1 of every filled row is summed for the Schedule AL check in
        /// PicGenerateJson_Click.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchAL17_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC;

        private FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        /// <summary>
        /// The export checks read column 2 as the account number and column 3 as the "Yes" refund
        /// marker.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        /// <summary>
        /// This sheet receives the TDSDetails rows whose TDSTCS is exactly "TCS".
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        /// <summary>
        /// FillScheduleTDS fills this sheet with TDSDetails rows that are rent or property-sale
        /// entries, or whose DeductorTAN fails TPITRMod1.CheckPAN. sprTDS26QB_EditChange recomputes
        /// column 15 of an edited row.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        private FpSpread _sprTenantDetails;

        private SheetView _sprTenantDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprVDA;

        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprValidation;

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprsal171;

        private FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;

        private System.Windows.Forms.TextBox _txTownedPropertyValue;

        private System.Windows.Forms.TextBox _txt80CAllowable;

        private System.Windows.Forms.TextBox _txt80CAmt;

        private System.Windows.Forms.TextBox _txt80CCCAllowable;

        private System.Windows.Forms.TextBox _txt80CCCAmt;

        private System.Windows.Forms.TextBox _txt80CCD1BAllowable;

        private System.Windows.Forms.TextBox _txt80CCD1BAmt;

        private System.Windows.Forms.TextBox _txt80CCD1EmployeeAllowable;

        private System.Windows.Forms.TextBox _txt80CCD1EmployeeAmt;

        private System.Windows.Forms.TextBox _txt80CCD2EmployerAllowable;

        private System.Windows.Forms.TextBox _txt80CCD2EmployerAmt;

        private System.Windows.Forms.TextBox _txt80CCHAllowable;

        private System.Windows.Forms.TextBox _txt80CCHAmt;

        private System.Windows.Forms.TextBox _txt80DAllowable;

        private System.Windows.Forms.TextBox _txt80DAmt;

        private System.Windows.Forms.TextBox _txt80DDAllowable;

        private System.Windows.Forms.TextBox _txt80DDAmt;

        private System.Windows.Forms.TextBox _txt80DDBAllowable;

        private TextBox _txt80DDBAmt;

        private System.Windows.Forms.TextBox _txt80EAllowable;

        private System.Windows.Forms.TextBox _txt80EAmt;

        private System.Windows.Forms.TextBox _txt80EEAAllowable;

        private TextBox _txt80EEAAmt;

        private System.Windows.Forms.TextBox _txt80EEAllowable;

        private TextBox _txt80EEAmt;

        private System.Windows.Forms.TextBox _txt80EEBAllowable;

        private TextBox _txt80EEBAmt;

        private System.Windows.Forms.TextBox _txt80GAllowable;

        private TextBox _txt80GAmt;

        private System.Windows.Forms.TextBox _txt80GGAAllowable;

        private TextBox _txt80GGAAmt;

        private System.Windows.Forms.TextBox _txt80GGACash;

        private System.Windows.Forms.TextBox _txt80GGADonation;

        private System.Windows.Forms.TextBox _txt80GGAEligibleDon;

        private System.Windows.Forms.TextBox _txt80GGAOthMode;

        private System.Windows.Forms.TextBox _txt80GGAllowable;

        private TextBox _txt80GGAmt;

        private System.Windows.Forms.TextBox _txt80GGCAllowable;

        private TextBox _txt80GGCAmt;

        private System.Windows.Forms.TextBox _txt80GGCCash;

        private System.Windows.Forms.TextBox _txt80GGCOther;

        private System.Windows.Forms.TextBox _txt80GGCTotal;

        private System.Windows.Forms.TextBox _txt80GGCeligibleamt;

        private System.Windows.Forms.TextBox _txt80QQBAllowable;

        private TextBox _txt80QQBAmt;

        private System.Windows.Forms.TextBox _txt80RRBAllowable;

        private TextBox _txt80RRBAmt;

        private System.Windows.Forms.TextBox _txt80TTAAllowable;

        private TextBox _txt80TTAAmt;

        private TextBox _txt80TTBAllowable;

        private TextBox _txt80TTBAmt;

        private System.Windows.Forms.TextBox _txt80UAllowable;

        private TextBox _txt80UAmt;

        private TextBox _txtAMTAdj;

        private TextBox _txtAMTJC;

        private TextBox _txtAMTTotAdj;

        private TextBox _txtAMTTotInc;

        private System.Windows.Forms.TextBox _txtAadharId;

        private System.Windows.Forms.TextBox _txtAadharNo;

        private TextBox _txtAcquisitionCost112A;

        private TextBox _txtAcquisitionCost115AD;

        private System.Windows.Forms.TextBox _txtBTI3d;

        private System.Windows.Forms.TextBox _txtBTI3e;

        private TextBox _txtBalance112A;

        private TextBox _txtBalance115AD;

        private TextBox _txtBalanceAftSetOff;

        private TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtBalanceTotalIncome;

        private TextBox _txtBfLossesSetOff;

        private System.Windows.Forms.TextBox _txtCGC3;

        private TextBox _txtCGIncome;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private TextBox _txtCashDonationC;

        private TextBox _txtCashDonationd;

        private TextBox _txtCostAcqWithoutIndx112A;

        private TextBox _txtCostAcqWithoutIndx115AD;

        private TextBox _txtDPIITRegNo;

        private System.Windows.Forms.TextBox _txtDTAA;

        private TextBox _txtDeductionChapVIA;

        private TextBox _txtDeductionSec57RaceHorse;

        private System.Windows.Forms.TextBox _txtDeductionUS16;

        private TextBox _txtDeductionUs57iia;

        private TextBox _txtDeductions112A;

        private TextBox _txtDeductions115AD;

        private TextBox _txtDeemedSurcharge;

        private TextBox _txtDepreciationSec57;

        private TextBox _txtDiposited1Crore;

        private TextBox _txtDividendIncome;

        private TextBox _txtElectric;

        private TextBox _txtEligibleAmountOfDedn;

        private global::System.Windows.Forms.TextBox _txtEmail2;

        private System.Windows.Forms.TextBox _txtExemptDTAA;

        private System.Windows.Forms.TextBox _txtExemptPass;

        private TextBox _txtExpExclCnctTransfer112A;

        private TextBox _txtExpExclCnctTransfer115AD;

        private System.Windows.Forms.TextBox _txtExpenditureIncome;

        private TextBox _txtExpensesSec57;

        private TextBox _txtFMV112A;

        private TextBox _txtFMV115AD;

        private TextBox _txtFairMktValueCapAst112A;

        private TextBox _txtFairMktValueCapAst115AD;

        private TextBox _txtFamilyPension;

        private TextBox _txtFatherName;

        private global::System.Windows.Forms.TextBox _txtFirstName;

        private TextBox _txtFullName;

        private TextBox _txtGrossTaxPayable;

        private TextBox _txtGrossTotalIncome;

        private System.Windows.Forms.TextBox _txtHPArrears;

        private TextBox _txtHPIncome;

        private System.Windows.Forms.TextBox _txtHPPassInc;

        private TextBox _txtHlthInsPremParents;

        private TextBox _txtHlthInsPremParentsSrCtzn;

        private TextBox _txtHousePropIncome;

        private TextBox _txtITRDetails;

        private global::System.Windows.Forms.TextBox _txtIncChargableSal;

        private global::System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtIncomeFrmOthSrc;

        private System.Windows.Forms.TextBox _txtIncomeNotifiedPrYr89AOS;

        private TextBox _txtIncomePat;

        private System.Windows.Forms.TextBox _txtIncreliefus89AOS;

        /// <summary>
        /// The export warning reads this box as the 234F fee, and a value of 0 or blank counts as
        /// unpaid.
        /// </summary>
        private System.Windows.Forms.TextBox _txtInt234F;

        private System.Windows.Forms.TextBox _txtIntemediaryName;

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

        private System.Windows.Forms.TextBox _txtLEINumber;

        private TextBox _txtLTCG;

        private TextBox _txtLTCG10Per;

        private TextBox _txtLTCG20Per;

        private TextBox _txtLTCGBeforelowerB1B2112A;

        private TextBox _txtLTCGBeforelowerB1B2115AD;

        private System.Windows.Forms.TextBox _txtLTCGNotChargeableTaxDTAA;

        private System.Windows.Forms.TextBox _txtLTCGSpecialRateDTAA;

        private System.Windows.Forms.TextBox _txtLTCGSpecialRateIndiaDTAA;

        private global::System.Windows.Forms.TextBox _txtLastName;

        private TextBox _txtMedicalExpParentsSrCtzn;

        private TextBox _txtMedicalExpSlfFamSrCtzn;

        private global::System.Windows.Forms.TextBox _txtMiddleName;

        private global::System.Windows.Forms.TextBox _txtMobileNo2;

        private System.Windows.Forms.TextBox _txtMobileNoCountryCode1;

        private System.Windows.Forms.TextBox _txtMobileNoCountryCode2;

        private System.Windows.Forms.TextBox _txtNetAgriIncome;

        private System.Windows.Forms.TextBox _txtNetSalary;

        private TextBox _txtNonResTIN;

        private TextBox _txtNoticeNumber;

        private System.Windows.Forms.TextBox _txtOSDed58;

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        private System.Windows.Forms.TextBox _txtOSDed59;

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

        private TextBox _txtOSPassInc;

        private TextBox _txtOSTaxRefund;

        private TextBox _txtOSTermDeposit;

        private TextBox _txtOSbnksaving;

        private TextBox _txtOSotherinterest;

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationC;

        private TextBox _txtOthDonationD;

        private TextBox _txtOtherIncomeOthSource;

        private TextBox _txtOtherSourceIncome;

        private global::System.Windows.Forms.TextBox _txtPAN;

        private System.Windows.Forms.TextBox _txtPanofStartUp;

        private TextBox _txtParents;

        private TextBox _txtParentsSeniorCitizen;

        private TextBox _txtPrevHlthChckUpParents;

        private TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private global::System.Windows.Forms.TextBox _txtRebate87A;

        private TextBox _txtReceiptRaceHorse;

        private TextBox _txtRentUnrealised;

        private TextBox _txtRentalIncome;

        private TextBox _txtReprAadhar;

        private global::System.Windows.Forms.TextBox _txtReprAddress;

        private global::System.Windows.Forms.TextBox _txtReprName;

        private TextBox _txtSATaxPaid;

        private System.Windows.Forms.TextBox _txtSITAXTotal;

        private TextBox _txtSIincTot;

        private TextBox _txtSTCG15Per;

        private TextBox _txtSTCG30Per;

        private global::System.Windows.Forms.TextBox _txtSTCGAppRate;

        private System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

        private System.Windows.Forms.TextBox _txtSTCGSpecialRateDTAA;

        private System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

        private System.Windows.Forms.TextBox _txtSal16ia;

        private System.Windows.Forms.TextBox _txtSal16ii;

        private System.Windows.Forms.TextBox _txtSal16iii;

        private TextBox _txtSalIncome;

        private TextBox _txtSalaryIncome;

        private TextBox _txtSaleValue112A;

        private TextBox _txtSaleValue115AD;

        private TextBox _txtSchPTIIncome;

        private TextBox _txtSchPTITDS;

        private System.Windows.Forms.TextBox _txtScheduleAL;

        private System.Windows.Forms.TextBox _txtSec562XII;

        private System.Windows.Forms.TextBox _txtSec562XIII;

        private TextBox _txtSelfAndFamily;

        private TextBox _txtSelfAndFamilySeniorCitizen;

        private System.Windows.Forms.TextBox _txtSellerTDS;

        private TextBox _txtSplIncome;

        private global::System.Windows.Forms.TextBox _txtSurcharge;

        private TextBox _txtSurcharge25per;

        private System.Windows.Forms.TextBox _txtTCSPaid;

        private TextBox _txtTI115JC;

        private TextBox _txtTRPAmount;

        private TextBox _txtTRPIDNo;

        private TextBox _txtTRPName;

        private System.Windows.Forms.TextBox _txtTaxDeferredPayableCY;

        private TextBox _txtTaxPaid115JD;

        private TextBox _txtTaxPayable115JD;

        private global::System.Windows.Forms.TextBox _txtTaxPybleOnRebate;

        private global::System.Windows.Forms.TextBox _txtTaxReliefAY;

        private TextBox _txtTaxesPaidToLA;

        private TextBox _txtTotSurcharge;

        private global::System.Windows.Forms.TextBox _txtTotTaxOnFSI;

        private TextBox _txtTotal30Perct;

        private TextBox _txtTotalAnnualLetableValue;

        private TextBox _txtTotalBPlusC;

        private TextBox _txtTotalBalance;

        /// <summary>
        /// CalculateTotalCG writes this box and then reads it back within the same call for the
        /// offset test.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTotalCGSTCG;

        private TextBox _txtTotalCashDonat80G;

        private System.Windows.Forms.TextBox _txtTotalDeduction115F;

        private System.Windows.Forms.TextBox _txtTotalDeduction54;

        private System.Windows.Forms.TextBox _txtTotalDeduction54B;

        private System.Windows.Forms.TextBox _txtTotalDeduction54EC;

        private System.Windows.Forms.TextBox _txtTotalDeduction54F;

        private System.Windows.Forms.TextBox _txtTotalDeductionAllowable;

        private global::System.Windows.Forms.TextBox _txtTotalElgDonation;

        private System.Windows.Forms.TextBox _txtTotalGrossSalary;

        private TextBox _txtTotalHPIncome;

        private TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalInterestPayable;

        private TextBox _txtTotalOthDonat80G;

        private System.Windows.Forms.TextBox _txtTotalOtherAllowance;

        private TextBox _txtTotalSTCG;

        private System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

        private TextBox _txtTotalSec57;

        private System.Windows.Forms.TextBox _txtTotalTCS;

        private System.Windows.Forms.TextBox _txtTotalTaxAttributedAmt;

        private global::System.Windows.Forms.TextBox _txtTotalTaxRefund;

        private System.Windows.Forms.TextBox _txtTotalVDA;

        private TextBox _txtTravelExpenses;

        private global::System.Windows.Forms.TextBox _txtTxReliefUS90A;

        private System.Windows.Forms.TextBox _txtUnabsorbedAgriIncome;

        private System.Windows.Forms.TextBox _txtVerPlace;

        private TextBox _txtVerificationPAN;

        private global::System.Windows.Forms.TextBox _txtWinningFromLotteries;

        private System.Windows.Forms.TextBox _txtWinningonlinegame;

        private System.Windows.Forms.TextBox _txtZipCode;

        private TextBox _txtdeemedEducation;

        private System.Windows.Forms.TextBox _txtdeemedIncome;

        private TextBox _txtdeemedTax;

        private System.Windows.Forms.TextBox _txtsebiRegnNo;

        private System.Windows.Forms.TextBox _txttotVDA;

		
		/// <summary>
		/// Copies the form's data into the computation tables with clsSaveData.SaveToDataBase("2").
		/// Both branches make the same call; they differ only in the confirmation prompt and the
		/// closing message.
		/// </summary>
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			
			// During import the data is saved without asking and without a success message. An
			// interactive save asks first, because saving replaces the incomes and tax details
			// already in the computation.
			if (TPITRMod1.blnImportITR)
			{

                clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
			}
			else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
			{
				clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
				// This message is reached only if SaveToDataBase returns without throwing.
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
			}
		}
		
		/// <summary>
		/// Rebuilds the sub-status list whenever the residential status changes, passing the
		/// selected index straight to clsITRItems.SubResident.
		/// </summary>
		private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			
			// The sub-status list is cleared and the non-resident group disabled first, so an
			// index outside 0 to 2 leaves both empty and disabled.
			cboSubResident.Items.Clear();
			grbnonResident.Enabled = false;
			
			switch (cboResStatus.SelectedIndex)
			{
				case 0:
					clsITRItems.SubResident(0, cboSubResident);
					
					break;
				case 1:
					clsITRItems.SubResident(1, cboSubResident);
					// The non-resident details are enabled only for status index 1.
					grbnonResident.Enabled = true;
					break;
				case 2:
					// Index 2 fills the sub-list but keeps the non-resident group disabled, as
					// index 0 does.
					clsITRItems.SubResident(2, cboSubResident);
					break;
			}
		}

        /// <summary>
        /// NoInlining and NoOptimization keep this method as its own unoptimized stack frame. Load
        /// sets up the shared drop-downs, reads the assessee's tables, and then fills the form from
        /// a saved file or the computation. In import mode it ends the application partway through.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void frmITR2_Load(object sender, EventArgs e)
        {
            // The regime combos start disabled, and nothing later in this method enables them.
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            // Setting MdiParent makes the form a child window of frmMain, and Maximized makes it
            // fill that window.
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;
            WindowState = FormWindowState.Maximized;
            // This flag stays true while the grids and text boxes are filled below. It is only
            // cleared near the end of this method, after both the saved-data path and the
            // computation path have run.
            blnLoadFormITR = true;
            TPITRMod1.AddExemptIteminList();
            // SelectedIndex 1 needs at least two items in the list, or this assignment throws.
            cboCivilCode.SelectedIndex = 1;
            // The first four characters of the year text are kept. For example, "2025-26" gives
            // "2025".
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            // Index 0 is the first return type. After ClearForm the Text is set to "Original"
            // again further down.
            cboReturnType.SelectedIndex = 0;
            // This combo and the state drop-down cell type below draw on the same arrStateList
            // array.
            cboState.Items.AddRange(TPITRMod1.arrStateList);
        // A property cannot be passed by ref, so the sheet is copied to a local, handed over, and
        // then written back.
        FarPoint.Win.Spread.SheetView sprSalary_Sheet2 = sprSalary_Sheet1;
            // FillEmployerCategory receives column index 13 with the sheet.
            clsITRItems.FillEmployerCategory(ref sprSalary_Sheet2, 13);
            sprSalary_Sheet1 = sprSalary_Sheet2;
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType.Items = TPITRMod1.arrStateList;
            // MaxDrop limits the open list to ten visible entries, and Editable lets the user type
            // a value instead of only picking one.
            comboBoxCellType.MaxDrop = 10;
            comboBoxCellType.ListOffset = 0;
            comboBoxCellType.ListWidth = 0;
            comboBoxCellType.Editable = true;
            // One cell type instance is shared by every state column below. Changing its Items or
            // settings later changes all of those grids at once.
            sprSalary_Sheet1.Columns[16].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GA_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GB_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GC_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GD_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            spr80GGA_Sheet1.Columns[4].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprImmovableAsset_Sheet1.Columns[6].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            // The house property grid holds one property per column and its fields in rows, so the
            // state list goes on a row here, not a column.
            sprHouseProperty_Sheet1.Rows[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprLTCGBuyer_Sheet1.Columns[8].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            sprSTCGBuyer_Sheet1.Columns[8].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType;
            // A second shared cell type does the same for countries across the foreign-income,
            // foreign-asset, DTAA and other grids below.
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType2.Items = TPITRMod1.arrCountryList;
            comboBoxCellType2.MaxDrop = 10;
            comboBoxCellType2.ListOffset = 0;
            comboBoxCellType2.ListWidth = 0;
            comboBoxCellType2.Editable = true;
            // Most foreign schedule sheets take the country in column 0. The lines further down
            // use column 10, 2, 3 or 7 for their own layouts.
            sprITR2SchdFSI_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchdTR_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FAA_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FA2_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FA3_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSchITR2FA4_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAB_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAC_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAD_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAF_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAG_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprITR2SchFAE_Sheet1.Columns[10].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprSTCG2_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprDeduct8_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprOS2_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            // Immovable assets get both lists: the state in column 6 and the country in column 7.
            sprImmovableAsset_Sheet1.Columns[7].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprBankForeign_Sheet1.Columns[3].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            // Row 20 of the house property grid takes the country list, by the same per-row layout
            // as row 2 above.
            sprHouseProperty_Sheet1.Rows[20].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            sprEmtDTAA_Sheet1.Columns[2].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType2;
            cboNonResJuri.Items.AddRange(TPITRMod1.arrCountryList);

            // Only Items is set on this third cell type, so it keeps the default MaxDrop and
            // Editable settings rather than the ones used above.
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType3 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            comboBoxCellType3.Items = clsITRItems.arr89ACountryList;
            sprOS89A_Sheet1.Columns[0].CellType = (FarPoint.Win.Spread.CellType.ICellType)comboBoxCellType3;

            FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet2 = sprBfCfLosses_Sheet1;
            // PopulateAYInBFLosses receives the brought-forward losses sheet through the same
            // copy-and-write-back pattern used for the salary sheet.
            TPITRMod1.PopulateAYInBFLosses(ref sprBfCfLosses_Sheet2);
            sprBfCfLosses_Sheet1 = sprBfCfLosses_Sheet2;
            // Panel1 is passed to TextBackColor as a Control and cast back to Panel afterwards,
            // because a ref argument must match the parameter's type exactly.
            Control control = Panel1;
            TPITRMod1.TextBackColor(ref control);
            Panel1 = (Panel)control;
            // This lets the recoloured panel repaint before the database queries below block the
            // UI thread.
            Application.DoEvents();
            // TaxDetails and AssesseeInfo are loaded once here into form fields. Later steps, such
            // as the export file name, read dtAssesseeInfo.Rows[0].
            TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo + "";
            dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select * from ITOptions";
            // ITOptions goes into the shared dtOption. PicGenerateJson_Click and the DonotOpenAck
            // check below search it by KeyName.
            TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";

            // The third argument false makes this a binary, case-sensitive compare. Only the exact
            // text "NewRegime" selects the new regime. Any other value, including an empty result,
            // falls to the old regime.
            if (Operators.CompareString(RuntimeHelpers.GetObjectValue(Connect.Getsqlvalue(TPITRMod1.strsql)).ToString(), "NewRegime", false) == 0)
            {
                blnNewTaxRegime = true;
            }
            else
            {
                blnNewTaxRegime = false;
            }

            // GetSharedFolderPath runs just before DBPath is used to build streReturnFile.
            TPITRMod1.GetSharedFolderPath();
            // PicSave_Click reads strITRName too, so the file it writes has the same name this
            // method looks for.
            strITRName = "ITR-2";
            // The file name is built from the return name, the assessee number and the year. For
            // example, assessee 57 gives "<DBPath>\ITR\ITR-2 57 <AY>", with no extension.
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            // FillITRDetails runs before ClearForm, so anything ClearForm resets is filled again
            // later from the saved file or the computation.
            FillITRDetails("");
            ClearForm();
            
            // In import mode the form fills from the first .json file in the ImportXML folder,
            // saves to computation and then ends the whole application. The rest of this method
            // does not run in that case. First() throws if the folder holds no .json file.
            if (TPITRMod1.blnImportITR)
            {
                // Application.StartupPath is the folder of the running executable, so ImportXML is
                // looked up next to it.
                var dInfo = new System.IO.DirectoryInfo(Application.StartupPath + @"\ImportXML");
                var files = dInfo.GetFiles("*.json").First();
                blnLoadFormITR = true;
                ImportFromJson(files.FullName);
                // The save handler is called with null sender and arguments. It reads neither, and
                // with blnImportITR set it saves without asking.
                btnSaveToComputation_Click(null, null);
                ProjectData.EndApp();
            }

            cboReturnType.Text = "Original";
            // When the database holds a stored copy of the return, its path replaces the path
            // built above, so that copy is the one loaded below.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB clsSaveXMLtoDB = new clsSaveXMLtoDB();
                // OpenDBfiles is asked for the "ITR2" entry with a ".Json" extension, the tag
                // PicSave_Click stores under. isfileAvailable and sFilePath then report the
                // result.
                clsSaveXMLtoDB.OpenDBfiles("ITR2", ".Json");
                if (clsSaveXMLtoDB.isfileAvailable)
                {
                    streReturnFile = clsSaveXMLtoDB.sFilePath;
                }
            }
            // If saveReturnfile which means return filed or saved
            IEnumerator enumerator = null;
            // Dir returns an empty string when the file does not exist. A non-empty result means a
            // saved return is present, and the form is filled from it instead of from the
            // computation.
            if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFile), "", false) != 0)
            {
                // The tab recolouring and the return-type handler in the other branch are not
                // applied on this path.
                ImportFromJson(streReturnFile);
                lblFillFrom.Text = "Filled from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else
            {
                lblFillFrom.Text = "Filled from Computation";
                lblFillFrom.ForeColor = Color.Blue;
                // This is the only fill call on the computation path. The saved-file path uses
                // ImportFromJson instead.
                FillFromDataBase_Bank_Sal_HP_OS();
                try
                {
                    // Each tab page is passed through the same back-colour routine used on Panel1
                    // above. This only happens on the computation path.
                    enumerator = TabControl1.TabPages.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        control = (Control)RuntimeHelpers.GetObjectValue(enumerator.Current);
                        TPITRMod1.TextBackColor(ref control);
                        _ = control;
                    }
                }
                finally
                {
                    // Disposing the enumerator when it implements IDisposable matches what a
                    // foreach loop does.
                    if (enumerator is IDisposable)
                        (enumerator as IDisposable).Dispose();
                }
                // The return-type change handler is attached only on the computation path, and
                // only after the return type has been set to "Original" above. That setup
                // therefore does not fire the handler.
                cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
            }
            // The flag is cleared here on both the saved-file and the computation paths, before
            // the grid captions are set.
            blnLoadFormITR = false;
            // These Tag texts are captions kept on each grid. They are set after loading, so a
            // fill routine reading Tag during load would not see them.
            sprSalary.Tag = " Details of Income from salary";
            sprHouseProperty.Tag = " Details of Income from House Property";
            sprOSOther.Tag = " Others, Gross (excluding income from owning race horses)Mention the source";
            sprOS2.Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA";
            spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit";
            spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit";
            spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit";
            spr80GD.Tag = "Donations entitled for 50% deduction subject to qualifying limit";
            sprIncChargebleIT3.Tag = "Income chargeable to tax at special rates";
            sprAdvanceTax.Tag = "Details of Advance Tax and Self Assessment Tax Payments of Income-tax";
            sprTDS16.Tag = "Details of Tax Deducted at Source from Salary [ As per Form 16 issued by Employer(s)]";
            sprTDS16A.Tag = "Details of Tax Deducted at Source on Income [ As per Form 16A issued by Deductor(s)]";
            sprTDS26QB.Tag = "Sch TDS3 Details of Tax Deducted at source (TDS) on sale of Immovable Property u/s 194IA (For Seller of property)(Form 26QB)";
            sprITR2SchdTR.Tag = "Summary of tax relief claimed for taxes paid outside India";
            sprSchBA.Tag = "Other Bank Account Details  (Other Than Above)";
            sprMinorIncome.Tag = " Income of specified persons (spouse, minor, child etc) including in income of the assessee";
            sprITR2SchdFSI.Tag = " Details of Income form outside India and tax relief";
            sprSchITR2FAA.Tag = " Details of Foreign Bank Accounts";
            sprITR2SchFAB.Tag = "Details of Financial Interest in any Entity";
            sprITR2SchFAC.Tag = "Details of Immovable Property";
            sprITR2SchFAD.Tag = "Details of any other Asset in the nature of Investment";
            sprITR2SchFAE.Tag = "Details of account(s) in which you have signing authority and which has not been included in A to D above.";
            sprITR2SchFAF.Tag = "Details of trusts, created under the laws of a country outside India, in which you are a trustee, beneficiary or settlor";
            sprITR2SchFAG.Tag = "Details of  any other income derived from any source";
            sprITR2CoOwnerProp.Tag = "Property wise Detail of Co-Owner";
            sprTenantDetails.Tag = "Property wise Detail of Tenant";
            sprSTCG1.Tag = "Amount deemed to be short term capital gains under sections 54B";
            sprSTCG2.Tag = "FOR NON-RESIDENTS- STCG included in A1-A6 but not chargeable to tax in India as per DTAA";
            sprDeduct7.Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F";
            sprDeduct8.Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA";
            sprTCS.Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]";
            sprPTI.Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB";

            string Major = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString();
            string Minor = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString();
            string Build = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString();

            string appVersion = Major.ToString() + "." + Minor + "." + Build;
            // The title uses the names as filled above, trimmed, so a missing middle name leaves
            // no gap at the ends.
            ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + appVersion.ToString();
            
            // The e-filing password is read from the assessee record only when none is already
            // held, and only if that record exists.
            if (Operators.CompareString(strefilingPwd, "", false) == 0 && dtAssesseeInfo.Rows.Count > 0)
            {
                var dtRow = dtAssesseeInfo.Rows[0];
                // The password is kept in strefilingPwd, which bwDitLogin_DoWork and
                // lblDITLogin_Click later pass on.
                strefilingPwd = dtRow["eFilePwd"].ToString();
            }

            // UNION merges rows from both return-info tables and drops exact duplicates. The row
            // order is not fixed.
            TPITRMod1.strsql = "SELECT AckNo, FilledOn, Type FROM ReturnInfo25 WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "' UNION SELECT AckNo, FilledOn, Type FROM ReturnInfo WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            // The query uses the same intAssesseeNo and strAY as every other query in Load.
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            // Carriage returns and surrounding spaces are stripped from Type before the compare.
            // When several rows match "Original", the last one read wins. When none match, the
            // acknowledgement number and date keep their earlier values.
            foreach (var rec in dt1.AsEnumerable())
            {
                if (Operators.CompareString(Strings.Trim(rec["Type"].ToString().Replace("\r", "")), "Original", false) == 0)
                {
                    strAckNo = rec["AckNo"].ToString();
                    strAckDate = rec["FilledOn"].ToString();
                }
            }
            dt1.Dispose();
            // The option is on only when the DonotOpenAck row exists and its value is exactly
            // "True". A missing key or any other text leaves blnNonAck unchanged.
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 && Operators.CompareString(TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString(), "True", false) == 0)
            {
                blnNonAck = true;
            }
            // The form date defaults to today in day/month/year form, for example "05/08/2025".
            mskFormDate.Text = Strings.Format(DateAndTime.Now.Date, "dd/MM/yyyy");
        }
		/// <summary>
		/// Rebuilds txtOSOthers from scratch. It zeroes the box, adds column 1 of every filled row
		/// of the other-sources grid, then adds the separate boxes on the last line.
		/// txtFamilyPension_TextChanged calls it with null arguments to rebuild the same total.
		/// </summary>
		private void sprOSOther_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i;
			txtOSOthers.Text = System.Convert.ToString(0);
			// NonEmptyRowCount is the count of filled rows. A blank row placed between filled ones
			// can leave later rows out of the sum. The index is a short, which limits the grid to
			// 32767 rows.
			for (i = 0; i <= (sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
				{
				// The running total lives in the text box itself, and each pass reads it back with
				// Val. Rows holding 1200 and 300 leave "1500" before the extra boxes are added.
				txtOSOthers.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
			}
			
			// The grid total is added first. The family pension, the 89A items and the two Sec
			// 56(2) boxes are then added on top, so txtOSOthers holds the grand total.
			txtOSOthers.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSOthers.Text) + Microsoft.VisualBasic.Conversion.Val(txtFamilyPension.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSOthNotified89A.Text) + Microsoft.VisualBasic.Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Microsoft.VisualBasic.Conversion.Val(txtSec562XII.Text) + Microsoft.VisualBasic.Conversion.Val(txtSec562XIII.Text));
			
		}
		
		/// <summary>
		/// Entering the grid calls MaximiseSpread and leaving it calls MinimisedSprad, so each
		/// focus change makes one matching call.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}
		
		/// <summary>
		/// Rebuilds txtIncChrgAtSpecialRate from column 1 of every filled row of sprOSSI, starting
		/// from 0 each time.
		/// </summary>
		private void sprOSSI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i = 0;
			txtIncChrgAtSpecialRate.Text = System.Convert.ToString(0);
			for (i = 0; i <= (sprOSSI_Sheet1.NonEmptyRowCount - 1); i++)
			{
				// Rows holding 1000 and 250 in column 1 leave "1250", and blank cells add 0.
				txtIncChrgAtSpecialRate.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtIncChrgAtSpecialRate.Text) + Microsoft.VisualBasic.Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
			}
		}
		
		/// <summary>
		/// Recomputes only the edited row's column 15 each time a cell editor changes, using one
		/// formula whatever the row's self or other-PAN type.
		/// </summary>
		private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			// The row total in column 15 is columns 5 + 6 + 8 − 9 − 11; Val turns an empty or
			// non-numeric cell into 0. Example: 100 + 20 + 5 − 10 − 15 = 100.
			sprTDS26QB_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 11].Value);
		}
		
		private void txtDTAA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// A DTAA total change feeds both the other-sources income and the lottery winnings
			// figures, so both are recalculated.
			txtOtherGrossIncome_TextChanged(null, null);
			// The two calls run in this order, so the other-sources figure is updated before the
			// lottery handler runs.
			txtWinningFromLotteries_TextChanged(null, null);
		}
		
		/// <summary>
		/// For dividends 500, interest 1500, rental 0, 56(2)(x) 200 and other sources 300, it
		/// writes "2500".
		/// </summary>
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			// Gross other income is dividends, interest, rental, 56(2)(x) and other sources added
			// together.
			txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
		}
		
		private void txtFamilyPension_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Changing the family pension only needs the same total rebuilt, so the grid handler
			// is reused with null arguments. The handler must not use sender or e.
			sprOSOther_Change(null, null);
		}
		
		/// <summary>
		/// txtOSTot115BBE is the six boxes from txtOS68 to txtOS69D added together. For example,
		/// 1000 in txtOS68 and 500 in txtOS69A give "1500".
		/// </summary>
		private void txtOS68_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtOSTot115BBE.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOS68.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69A.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69B.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69C.Text) + Microsoft.VisualBasic.Conversion.Val(txtOS69D.Text));
		}
		
		/// <summary>
		/// txtTot562x is the five 56(2)(x) boxes added together. txtDividendsIncome_TextChanged
		/// then reads it when it rebuilds txtOtherGrossIncome.
		/// </summary>
		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}
		
		/// <summary>
		/// txtDividendsIncome_TextChanged reads txtInterestIncome when it rebuilds
		/// txtOtherGrossIncome.
		/// </summary>
		private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
		{
			// Interest income is the sum of all nine interest boxes and is rewritten on every
			// keystroke; non-numeric text counts as 0.
			txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
		}
		
		/// <summary>
		/// txtDTAA_TextChanged calls this with null arguments. For gross 10000, Sec 57 total 1500,
		/// 58 at 200, 59 at 0, 89A relief 300 and DTAA total 1000, the result is 10000 − 1500 + 200
		/// + 0 − 300 − 1000 = 7400.
		/// </summary>
		private void txtOtherGrossIncome_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The sign pattern is deliberate as written. Sec 57 deductions, 89A relief and the
			// DTAA total are subtracted, while the 58 and 59 amounts are added back.
			txtIncomeFrmOthSrc.Text = System.Convert.ToString(Microsoft.VisualBasic.Conversion.Val(txtOtherGrossIncome.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalSec57.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed58.Text) + Microsoft.VisualBasic.Conversion.Val(txtOSDed59.Text) - Microsoft.VisualBasic.Conversion.Val(txtIncreliefus89AOS.Text) - Microsoft.VisualBasic.Conversion.Val(txtDTAATotal1.Text));
		}


		/// <summary>
		/// Gives access to _ChkManual. The setter only stores the box and wires no events, so
		/// ticking it does not rerun CalculateTotalCG on its own.
		/// </summary>
		internal virtual CheckBox ChkManual
		{
			get
			{
				return _ChkManual;
			}
			// MethodImplOptions.Synchronized locks the form instance while the setter runs, as on
			// the other property setters below.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ChkManual = value;
			}
		}
        /// <summary>
        /// Like the dividend amounts above, these start at zero. Summing them adds the same
        /// floating-point rounding noted for double values, so round the combined figure.
        /// </summary>
        private double dblLTCGBuyBackShare10;
        /// <summary>
        /// dblLTCGBuyBackShare125 feeds ltcg125, dblSTCGBuyBackShare20 feeds stcg20, the 30 field
        /// feeds stcg30, and the App field feeds stcgApp. None of them is assigned in this file, so
        /// they stay 0 unless other code sets them.
        /// </summary>
        private double dblLTCGBuyBackShare125;
        private double dblSTCGBuyBackShare20;
        private double dblSTCGBuyBackShare30;
        private double dblSTCGBuyBackShareApp;

    /// <summary>
    /// Replacing the box moves both TextChanged handlers from the old instance to the new one. The
    /// lottery and other-sources handlers therefore follow whichever control is current.
    /// </summary>
    internal virtual TextBox txtDTAATotal1
    {
        get
        {
            return _txtDTAATotal1;
        }

        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // A new delegate is made on each set, and -= still removes the earlier one, because
            // delegates to the same method on the same target compare equal.
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            EventHandler value3 = txtOtherGrossIncome_TextChanged;
            // A null old or new value is skipped, so setting null detaches the handlers and
            // attaches none.
            if (_txtDTAATotal1 is not null)
            {
                _txtDTAATotal1.TextChanged -= value2;
                _txtDTAATotal1.TextChanged -= value3;
            }

            _txtDTAATotal1 = value;
            if (_txtDTAATotal1 is not null)
            {
                _txtDTAATotal1.TextChanged += value2;
                _txtDTAATotal1.TextChanged += value3;
            }
        }
    }

		/// <summary>
		/// Its TextChanged is wired to txtTotalBefore23July_TextChanged, the same handler the other
		/// box uses. That handler sums both boxes, so a change in either one refreshes
		/// txtTotalLTCGImmblPrprty.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalAfter23July
		{
			// DebuggerNonUserCode lets the debugger step over this accessor when only user code is
			// being debugged.
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalAfter23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtTotalAfter23July_TextChanged = txtTotalBefore23July_TextChanged;
				if (_txtTotalAfter23July != null)
				{
					_txtTotalAfter23July.TextChanged -= withEventsField_txtTotalAfter23July_TextChanged;
				}

				_txtTotalAfter23July = value;
				if (_txtTotalAfter23July != null)
				{
					_txtTotalAfter23July.TextChanged += withEventsField_txtTotalAfter23July_TextChanged;
				}
			}
		}

		/// <summary>
		/// This setter has the same wiring as txtTotalAfter23July: one handler is detached from the
		/// old box and attached to the new one.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalBefore23July
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTotalBefore23July;
			}

			[System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler withEventsField_txtTotalBefore23July_TextChanged = txtTotalBefore23July_TextChanged;
				if (_txtTotalBefore23July != null)
				{
					_txtTotalBefore23July.TextChanged -= withEventsField_txtTotalBefore23July_TextChanged;
				}

				_txtTotalBefore23July = value;
				if (_txtTotalBefore23July != null)
				{
					_txtTotalBefore23July.TextChanged += withEventsField_txtTotalBefore23July_TextChanged;
				}
			}
		}

        private CheckBox _ChkManual;

        private TextBox _txtDTAATotal1;

        private System.Windows.Forms.TextBox _txtTotalAfter23July;

        private System.Windows.Forms.TextBox _txtTotalBefore23July;


	/// <summary>
	/// For 300000 before and 200000 after, txtTotalLTCGImmblPrprty becomes "500000".
	/// CalculateTotalCG reads the two boxes separately, not this total.
	/// </summary>
	private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
	{
		txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
	}


        /// <summary>
        /// A plain property with no event wiring. In this file only
        /// txtTotalBefore23July_TextChanged writes to it.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
        {
            get { return _txtTotalLTCGImmblPrprty; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalLTCGImmblPrprty = value; }
        }

        private global::System.Windows.Forms.TextBox _txtTotalLTCGImmblPrprty;


		/// <summary>
		/// Fills the advance/self-assessment tax sheet and the 26QB, 16A and TCS sheets for the
		/// assessee and assessment year held in TPITRMod1. Rows are written from index 0 onward, so
		/// existing cells in that range are overwritten but are not cleared first.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each target sheet keeps its own next-row counter, so the TDS rows split across the
			// 26QB, 16A and TCS sheets are each packed from row 0.
			int intRow26Q = 0, intRow16A = 0, intRowTCS = 0;
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			int intRow, intTry;
			DataTable rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// intRow is shared by the three payment queries. Self-assessment rows from
			// TaxPaidbeforeSelfAssessment and SATax are appended after the advance tax rows
			// instead of overwriting them.
			intRow = 0;
			// loopTo is -1 for an empty table, so the loop body does not run.
			var loopTo = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo; intTry++)
			{
				// The sheet grows by one row when the write position reaches RowCount. With
				// RowCount 3 and intRow 3, it becomes 4 before the write.
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Only challans with a positive amount are written and counted. The sheet may
				// still have grown by a row above for a challan that is skipped here.
				if (Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString()) > 0d)
				{
					sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanNo"].ToString();
					// The amount cell takes a number through Value, while the other cells take
					// text.
					sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString());
					intRow += 1;
				}
			}
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo1; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Rows from TaxPaidbeforeSelfAssessment and from SATax both get the label "SA Tax"
				// and read the same column names, so the grid shows no difference between them.
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				// Unlike the advance tax loop, no amount test is made here, so a zero or blank
				// amount still takes a row and shows as 0.
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo2; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// Raises the sheet's change handler by hand, as if cell 0,0 had been edited. Whatever
			// that handler derives from the grid is then refreshed once, after the bulk fill,
			// because filling cells in code does not pass through it.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			// TDSDetails rows are routed one by one. An exact "TCS" goes first, then rent,
			// property-sale or failed-CheckPAN rows go to 26QB, and everything else goes to 16A.
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// An empty result skips the routing loop, but the three refresh calls at the end still
			// run.
			if (rsTDSDetails.Rows.Count > 0)
			{
				var loopTo3 = rsTDSDetails.Rows.Count - 1;
				for (intTry = 0; intTry <= loopTo3; intTry++)
				{
					// All three sheets are grown on every pass, not just the one that receives the
					// row. This keeps each sheet's RowCount above its own counter, so the write
					// below never indexes past the end.
					if (intRow26Q >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}
					if (intRow16A >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}
					if (intRowTCS >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					// The comparison is ordinal and case-sensitive, and the value is not trimmed.
					// Only an exact "TCS" goes to the TCS sheet.
					if (Operators.CompareString(rsTDSDetails.Rows[intTry]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor marks the entry as belonging to another PAN. The
						// amounts then go to columns 6 and 8 instead of the self columns 5 and 7.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							// Other-PAN TCS rows get the collector code in column 1 and the other
							// PAN in column 2.
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 2].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Conversion.Val reads the leading number of the text and gives 0 for
							// empty or non-numeric text. A null field therefore shows as "0"
							// rather than raising.
							sprTCS_Sheet1.Cells[intRowTCS, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));

							// Column 10 takes the carried-forward amount in both branches.
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						else
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							// Only the self branch writes SpousePAN, into column 9. The other-PAN
							// branch writes an amount to column 8 and leaves column 9 untouched.
							sprTCS_Sheet1.Cells[intRowTCS, 9].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						// The year and brought-forward amount are filled only for a positive
						// brought-forward value. On the 16A sheet the test is non-zero, so a
						// negative value is shown there.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 3].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 4].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// intRowTCS advances only for TCS rows, so the 26QB and 16A counters stay
						// where they were.
						intRowTCS += 1;
					}
					else if ((Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | (TPITRMod1.CheckPAN(rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString()) == false))
					{
						// Column 3 takes DeductorTAN as text for every row that reaches this
						// sheet, including rows routed here because CheckPAN rejected the code.
						sprTDS26QB_Sheet1.Cells[intRow26Q, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							// DeductedYear is copied here as raw text, while the TCS sheet passes
							// it through Val. A year held as text keeps its full form here but is
							// cut to its leading number there.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 5].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// The en dash is tested before the plain hyphen, and only the text before
						// the first dash is kept. For example, "194C – Contractors" and "194C -
						// Contractors" both give "194C". Text with no dash is stored trimmed.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// On the other-PAN branch AmountClaimed fills both columns 9 and 10.
							// TaxDeducted is not written at all.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr = rsTDSDetails.Rows[intTry]["Description"].ToString();
							// A Description that matches no case leaves column 15 empty. The two
							// section-named descriptions are mapped to the same heads as "from
							// House Property" and "from Capital Gain".
							switch (switchExpr)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							// AmountCarryfd is copied as raw text here, without Val. An empty
							// field stays empty instead of becoming 0.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// The self branch writes TaxDeducted to column 7, AmountClaimed to 10
							// and AmountPaid to 14. Columns 1, 8 and 9 are not written.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr1 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr1)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// The spouse columns are filled only when TDSSpouse trims to exactly
						// "Yes", compared case-sensitively.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 12].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 13].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						// intRow26Q advances only for rows routed to this sheet.
						intRow26Q += 1;
					}
					else
					{
						// Rows that reach the 16A sheet are the ones that are neither TCS nor
						// caught by the 26QB test.
						sprTDS16A_Sheet1.Cells[intRow16A, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) != 0d)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 4].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// Same split as on the 26QB sheet, except here the section goes to column
						// 16 instead of column 17.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "O - Other PAN";
							// On the other-PAN branch, OthPAN goes to both column 1 and column 12,
							// and AmountClaimed to both column 8 and column 9.
							sprTDS16A_Sheet1.Cells[intRow16A, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							//Pan
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr2 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							// The 16A mapping has one extra case: 194N entries are tagged "NA"
							// because they carry no income head.
							switch (switchExpr2)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// The self branch leaves columns 1, 7 and 8 unwritten and puts
							// TaxDeducted in column 6.
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[intRow16A, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr3 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr3)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							// For a spouse row, SpousePAN overwrites column 12. On an other-PAN
							// row that column already holds OthPAN.
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow16A += 1;
					}
				}

			}
			// This releases only the last table fetched. The earlier tables were replaced by
			// reassignment.
			rsTDSDetails.Dispose();
			// The three TDS/TCS sheets are refreshed only after all rows are placed, so each
			// handler sees the complete sheet.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}

        /// <summary>
        /// Clears any earlier project error, runs WordPopulation, then resets the cursor. If
        /// WordPopulation throws, the cursor line is skipped and the error is logged.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Runs on the BackgroundWorker thread. The login object receives the assessee, year, PAN,
        /// stored password, last exported file path and fixed browser, form and task strings, and
        /// then DIT_Upload_Return is called.
        /// </summary>
        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e) // Login into ITServices Portel
        {
            var objDITLogin = new ElvaTec.clsLogin
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-3",
                strTask = "Upload"
            };
            objDITLogin.DIT_Upload_Return();
        }

        /// <summary>
        /// Nothing happens here when the worker finishes.
        /// </summary>
        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }

		/// <summary>
		/// Copies the date of birth, password, PAN (as the user id) and trimmed full name into
		/// labels on frmWebBrowser. It sets lblITR to "1" and then shows that form in front.
		/// </summary>
		private void lblDITLogin_Click(System.Object sender, System.EventArgs e)
		{
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
			ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
			ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
			ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
		}

        /// <summary>
        /// Pressing a mouse button on the grid records it as TPITRMod1.activeSpread, the shared
        /// reference to the grid last clicked.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        /// <summary>
        /// Each forward advance adds one row, so the grid grows as the user moves on. A backward
        /// advance changes nothing.
        /// </summary>
        private void sprCGDeduction115F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// This is the same grow-on-advance rule, for the 54B grid.
        /// </summary>
        private void sprCGDeduction54B_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds txtTotalDeduction54B from column 4 of each filled row. Rows holding 20000 and
        /// 5000 give "25000".
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// This is the same grow-on-advance rule, for the 54EC grid.
        /// </summary>
        private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// The 54EC total sums column 3, while the 54 and 54B totals sum column 4.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            // checked makes the loop arithmetic throw on overflow instead of wrapping.
            for (int line = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[lnCnt, 3].Value));
            }
        }

        /// <summary>
        /// This is the same grow-on-advance rule, for the 54F grid.
        /// </summary>
        private void sprCGDeduction54F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
            }
        }
        /// <summary>
        /// This is the same grow-on-advance rule, for the 54 grid.
        /// </summary>
        private void sprCGDeduction54_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
            }
        }

		/// <summary>
		/// Rebuilds txtTotalDeduction54 from column 4 of each filled row on every change.
		/// </summary>
		private void sprCGDeduction54_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Starting from "" is fine because Val reads an empty string as 0.
			txtTotalDeduction54.Text = "";
			for (int x54 = 0, lastRow = checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1); x54 <= lastRow; x54 = checked(x54 + 1))
			{
				txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(sprCGDeduction54_Sheet1.Cells[x54, 4].Value));
			}
		}
        /// <summary>
        /// Records this grid as TPITRMod1.activeSpread when a mouse button is pressed on it.
        /// </summary>
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

		/// <summary>
		/// A forward advance adds one row to the other-allowance grid through a local reference to
		/// its sheet.
		/// </summary>
		private void sprOtherAllowanceDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprOtherAllowanceDetails_Sheet1;
				sheet.RowCount += 1;
			}
		}
		
		/// <summary>
		/// Rebuilds txtTotalOtherAllowance from column 1. The checked cast to Int16 throws when
		/// there are more than 32768 filled rows.
		/// </summary>
		private void sprOtherAllowanceDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalOtherAllowance.Text = "";
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(this.txtTotalOtherAllowance.Text) + Conversion.Val((object)this.sprOtherAllowanceDetails_Sheet1.Cells[intRow, 1].Value));
		}

		/// <summary>
		/// Records this grid as TPITRMod1.activeSpread when a mouse button is pressed on it.
		/// </summary>
		private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOtherAllowanceDetails;
		}

        /// <summary>
        /// This is the same grow-on-advance rule, for the other-exempt grid.
        /// </summary>
        private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprOtherExemptDetails_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// Rebuilds txtOtherExemptIncome from column 2 of each filled row. The checked cast throws
		/// above 32768 filled rows, while the increment is unchecked.
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			short num = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}
		/// <summary>
		/// For each filled row, it writes column 7 and adds it to the income total, adds column 8
		/// to the TDS total, and adds column 7 to the exempt total for three codes in column 3.
		/// </summary>
		private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// All three totals are reset first because each edit rebuilds them from the full grid.
			txtSchPTIIncome.Text = Conversions.ToString(0);
			txtSchPTITDS.Text = Conversions.ToString(0);
			txtExemptPass.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprPTI_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				// Column 7 is written before it is summed, so the income total and the exempt
				// total both use the net just computed (col 5 minus col 6).
				sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 6].Value));
				// For a row with 10000 in column 5, 2000 in column 6 and 150 in column 8, column 7
				// becomes 8000. The income total rises by 8000 and the TDS total by 150.
				txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 8].Value)));

				// Exact, case-sensitive matches on the col 3 text. Only these three codes count
				// toward the exempt pass-through total, and any other text is left out of it.
				if (Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				}
			}
		}

        /// <summary>
        /// Records this grid as TPITRMod1.activeSpread when a mouse button is pressed on it.
        /// </summary>
        private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPTI;
        }

        private void sprTDS16A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // This is the same rule as the 26QB sheet, with the columns one to the left. For
            // other-PAN rows it is column 8 minus column 9, and otherwise column 5 plus column 6
            // minus column 9.
            if (string.Compare(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                // For example, 5000 in column 8 and 1200 in column 9 give 3800 in column 15.
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                // A self row with 1000, 300 and 200 in columns 5, 6 and 9 gets 1100. Any column 0
                // text other than the exact "O - Other PAN" uses this formula.
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        /// <summary>
        /// txtTotSurcharge is the two surcharge boxes added together; 1500 and 500 give "2000".
        /// </summary>
        private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }
    }
}
