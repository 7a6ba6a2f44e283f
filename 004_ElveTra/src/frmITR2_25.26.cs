/*
 * Computes capital-gain totals for the ITR2 form from its spreadsheet grids and fills the set-off
 * grid sprCGSetOffLOsses_Sheet1. CalculateTotalCG adds fixed cells of the STCG and LTCG sheets,
 * per-column land rows and the buy-back fields into category totals, and writes the two overall
 * totals to text boxes. Only while ChkManual is checked does it also split each category into a
 * loss cell in row 0 or a gain cell in column 2. CGIntraSetoff instead clears most of that grid
 * and reloads it from saved CGSetoff records for the assessee and year held in TPITRMod1. Both
 * methods write the same grid, so whichever runs last decides what it shows.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// Keeps no state of its own and rereads the grids on every call; results go to
        /// txtTotalCGSTCG, txtTotalLTCG and, in manual mode, the set-off grid. Every read goes
        /// through Conversion.Val, which parses only the leading numeric part of the text, so a
        /// blank string reads as 0 and "1,200" reads as 1.
        /// </summary>
        private void CalculateTotalCG()
        {
            double stcg15;
            double stcg30;
            double stcg20;
            double stcgApp;
            double ltcg10 = 0d;
            double ltcg20 = 0d;
            stcg15 = 0d;
            stcg20 = 0d;
            // stcgApp must start at zero because the land loop below adds straight into it.
            stcgApp = 0d;
            double adjustedLoss = 0d;
            double ltcg125 = 0d;
            stcg30 = 0d;
            double landLtcgTotal = 0d;
            // Sums row 12 of each land STCG column, from index 4 through the last non-empty
            // column, into stcgApp. With fewer than five non-empty columns the body never runs and
            // the land part stays 0. Example: 300 in column 4 and -100 in column 5 leave stcgApp
            // at 200.
            for (short lastCol = (short)(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1), col = 4; col <= lastCol; col = (short)unchecked((int)(col + 1)))
            {
                stcgApp += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[12, (int)col].Value));
            }

            // Displayed STCG total: the land sum plus fixed STCG cells, with row 57 subtracted
            // rather than added; the buy-back fields take no part in it. Example: land 200, [10,4]
            // = 1000, [57,4] = 300 and the rest blank give 200 + 1000 - 300 = 900.
            this.txtTotalCGSTCG.Text = Conversions.ToString(stcgApp + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[12, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[52, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[58, 4].Value)));
            // Extends the land sum already in stcgApp with rows 15, 47, 51 and 56 and
            // dblSTCGBuyBackShareApp. The category totals are built separately from the displayed
            // total, so they are not required to add up to it.
            stcgApp = stcgApp + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[56, 4].Value)) + this.dblSTCGBuyBackShareApp;
            // Column 5 of row 10 feeds stcg20, while column 4 of the same row feeds stcg15 on the
            // next line.
            stcg20 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[14, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[54, 4].Value)) + this.dblSTCGBuyBackShare20;
            stcg15 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[53, 4].Value));
            // stcg30 takes rows 30 and 55 plus dblSTCGBuyBackShare30.
            stcg30 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[55, 4].Value)) + this.dblSTCGBuyBackShare30;

            // Only in manual mode are the categories pushed into the set-off grid; otherwise the
            // grid keeps whatever was last written there, for example by CGIntraSetoff.
            if (ChkManual.Checked == true)
            {
                // Blanks row 0 columns 3-7 and column 2 of rows 1-5 first, so a category whose
                // sign changed since the last run leaves no stale figure in its other cell.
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
                // Sign rule used for every category below: a negative total goes as a positive
                // number into row 0 under the category's column, a zero or positive total goes
                // into column 2 of the category's own row, and the other cell is blanked. Example:
                // stcg15 = -500 puts 500 in [0,3]; stcg15 = 1200 puts 1200 in [1,2]. Zero counts
                // as a gain and is written as 0.
                if (stcg15 < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-stcg15);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stcg15);
                }

                // stcg20 uses column 4 for a loss and row 2 for a gain.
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

                // stcg30 uses column 5 for a loss and row 3 for a gain.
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

                // stcgApp uses column 6 for a loss and row 4 for a gain.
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

                // Row 57 of the STCG sheet, the amount subtracted from the displayed total, is
                // split by the same rule into column 7 or row 5.
                adjustedLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value));
                if (adjustedLoss < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-adjustedLoss);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(adjustedLoss);
                }


                // When row 57 is positive and the displayed STCG total parses to 0, all ten
                // short-term cells written above are blanked again, leaving that part of the grid
                // empty.
                if (adjustedLoss > 0.0 & Conversion.Val(this.txtTotalCGSTCG.Text) == 0.0)
                {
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

            // The long-term side follows the same pattern as the short-term side.
            landLtcgTotal = 0.0;
            // Sums row 15 of each land LTCG column from index 4, but this loop runs to ColumnCount
            // - 1 rather than to the last non-empty column, so trailing empty columns are visited
            // as well.
            for (short lastCol = (short)(this.sprLTCGLand_Sheet1.ColumnCount - 1), col = 4; col <= lastCol; col = (short)unchecked((int)(col + 1)))
            {
                landLtcgTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCGLand_Sheet1.Cells[15, (int)col].Value));
            }

            // Displayed LTCG total: the land sum plus fixed LTCG rows, with row 156 subtracted;
            // the buy-back fields are excluded. Example: land 0, [9,4] = 5000, [156,4] = 2000 and
            // the rest blank give 3000.
            this.txtTotalLTCG.Text = Conversions.ToString(landLtcgTotal + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[23, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[39, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[60, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[90, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[112, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[122, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[139, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[147, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[150, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[157, 4].Value)));
            // ltcg10 adds nine fixed rows and dblLTCGBuyBackShare10; the land sum is not part of
            // it.
            ltcg10 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[40, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[61, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[74, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[91, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[93, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[113, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[123, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[151, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[153, 4].Value)) + this.dblLTCGBuyBackShare10;
            // ltcg125 starts from the current text of txtTotalAfter23July, read as it stands; an
            // empty box adds 0.
            ltcg125 = Conversion.Val(this.txtTotalAfter23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[25, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[41, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[62, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[75, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[92, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[114, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[124, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[141, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[149, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[152, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[154, 4].Value)) + this.dblLTCGBuyBackShare125;
            // ltcg20 likewise starts from txtTotalBefore23July and also includes row 9, which the
            // displayed total counts too.
            ltcg20 = Conversion.Val(this.txtTotalBefore23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[24, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[73, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[140, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[148, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[155, 4].Value));

            // Manual-mode split for the long-term categories, into row 0 columns 8-11 and column 2
            // of rows 6-9, after blanking all eight of those cells.
            if (ChkManual.Checked == true)
            {
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                // Same sign rule: a negative ltcg10 goes as its magnitude to [0,8], otherwise
                // ltcg10 goes to [6,2].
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

                // ltcg125 uses column 9 for a loss and row 7 for a gain.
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

                // ltcg20 uses column 10 for a loss and row 8 for a gain.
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

                // Row 156, the amount subtracted from the LTCG total, uses column 11 or row 9.
                // These two cells receive a double through Value rather than a string through
                // Text, so they hold a number.
                adjustedLoss = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value));
                if (adjustedLoss < 0.0)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = (-adjustedLoss);
                    this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                }
                else
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = adjustedLoss;
                }


                // Mirrors the short-term reset: a positive row 156 with a displayed LTCG total of
                // 0 blanks all eight long-term cells.
                if (adjustedLoss > 0.0 & Conversion.Val(this.txtTotalLTCG.Text) == 0.0)
                {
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
        /// Replaces the set-off grid contents with records saved in the CGSetoff table for
        /// TPITRMod1.intAssesseeNo and TPITRMod1.strAY. It shares that grid with CalculateTotalCG,
        /// so a later manual-mode run of CalculateTotalCG overwrites the cells both methods touch.
        /// </summary>
        private void CGIntraSetoff()
        {
            // Single quotes in the year are doubled so the value stays inside its SQL string
            // literal; the query text is kept in TPITRMod1.strsql.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            var DT = new DataTable();
            DT = Connect.GetTable(TPITRMod1.strsql);

            string col1 = "";
            short row = 0;

            // Clears columns 3-5 and 7-11 of rows 1-9 before loading. Row 0, rows 10 and 11, and
            // columns 2, 6 and 12 are not cleared, so they keep earlier values unless a loaded
            // record overwrites them.
            for (int i = 1; i <= 9; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            if (DT.Rows.Count > 0)
            {
                // Each record is placed in the grid row named by its TypeOfCapital text.
                for (short i = 0, loopTo = (short)(DT.Rows.Count - 1); i <= loopTo; i = (short)unchecked((short)(i + 1)))
                {
                    col1 = Conversions.ToString(Interaction.IIf(Information.IsDBNull(DT.Rows[i]["TypeOfCapital"].ToString()), "", DT.Rows[i]["TypeOfCapital"].ToString()));
                    // Labels must match exactly, including spacing and the trailing space on the
                    // last two, and no label maps to grid rows 5 or 9. Example: "Long Term Capital
                    // Gain @ 12.5 %" selects row 7.
                    switch (col1)
                    {
                        case "Loss to be set off":
                            {
                                row = 0;
                                break;
                            }

                        case "Short Term Capital Gain @ 15 %":
                            {
                                row = 1;
                                break;
                            }

                        case "Short Term Capital Gain @ 20 %":
                            {
                                row = 2;
                                break;
                            }

                        case "Short Term Capital Gain @ 30 %":
                            {
                                row = 3;
                                break;
                            }

                        case "Short Term Capital Gain @ App.":
                            {
                                row = 4;
                                break;
                            }

                        case "Long Term Capital Gain @ 10%":
                            {
                                row = 6;
                                break;
                            }

                        case "Long Term Capital Gain @ 12.5 %":
                            {
                                row = 7;
                                break;
                            }

                        case "Long Term Capital Gain @20%":
                            {
                                row = 8;
                                break;
                            }

                        case "Total Loss set off ":
                            {
                                row = 10;
                                break;
                            }
                        case "Loss remaining after set off ":
                            {
                                row = 11;
                                break;
                            }
                    }
                    // Copies nine numeric fields of the record into the chosen row. Grid columns 7
                    // and 11 are never written here, and column 12 receives CGafterSetOff. Each
                    // field goes through ToString and then Val, so a DBNull field becomes an empty
                    // string and then 0.
                    sprCGSetOffLOsses_Sheet1.Cells[row, 2].Value = Conversion.Val(DT.Rows[i]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 3].Value = Conversion.Val(DT.Rows[i]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 4].Value = Conversion.Val(DT.Rows[i]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 5].Value = Conversion.Val(DT.Rows[i]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 6].Value = Conversion.Val(DT.Rows[i]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 8].Value = Conversion.Val(DT.Rows[i]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 9].Value = Conversion.Val(DT.Rows[i]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 10].Value = Conversion.Val(DT.Rows[i]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[row, 12].Value = Conversion.Val(DT.Rows[i]["CGafterSetOff"].ToString());
                }
            }

        }
    }
}
