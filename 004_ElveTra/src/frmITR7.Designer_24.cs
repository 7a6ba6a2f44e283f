/*
 * Recomputes capital-gain figures whenever the gain grids change. Edits in the two land grids
 * recompute derived rows in each used column, and every gain-grid edit ends in CalculateTotalCG.
 * CalculateTotalCG adds those results to fixed column-4 cells of sprSTCG and sprLTCG, shows the
 * totals in text boxes, and posts each bucket to sprCGSetOffLOsses as either a row-0 loss or a
 * column-2 gain. CGSetOff then absorbs the row-0 losses against the column-10 amounts of that grid
 * in a fixed order. Button clicks in several grids move one shared details group box onto their
 * tab and open it with a tag from the clicked cell or row, and four deduction grids add a row when
 * the user advances past their end.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Recomputes the derived rows of each used data column, then refreshes all totals. Row 10
        /// is rows 7 + 8 + 9 and row 11 is row 4 minus row 10. Row 13 is row 11 minus row 12,
        /// except that it is 0 when row 12 is positive and larger than row 11. Example: row 4 = 500
        /// and rows 7 to 9 = 100, 50, 50 give row 10 = 200 and row 11 = 300. Row 12 = 100 then
        /// gives row 13 = 200, while row 12 = 400 gives 0.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The loop starts at column 4 and ends at the last non-empty column. With
            // NonEmptyColumnCount 6 it covers columns 4 and 5, and with 4 or fewer it does
            // nothing. Blank or non-numeric cells read as 0 through Val.
            for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                sprLTCGLand_Sheet1.Cells[10, i].Value = (Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value));
                sprLTCGLand_Sheet1.Cells[11, i].Value = (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value));
                // A zero or negative row 12 never forces 0, so row 13 becomes row 11 minus row 12
                // even when row 11 is negative.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = (Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value));
                }
            }
            // Runs after the loop so that the totals read the row-13 values just written.
            CalculateTotalCG();
        }

        /// <summary>
        /// Does the same work as the long-term land handler with every row one lower. Row 9 is rows
        /// 6 + 7 + 8, row 10 is row 4 minus row 9, and row 12 is row 10 minus row 11, or 0 when row
        /// 11 is positive and larger than row 10.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = (Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value));
                sprSTCGLand_Sheet1.Cells[10, i].Value = (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value));
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = (Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value));
                }
            }
            CalculateTotalCG();
        }

        /// <summary>
        /// This grid has no derived rows of its own, and CalculateTotalCG reads its column-4 cells
        /// directly.
        /// </summary>
        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        /// <summary>
        /// Rebuilds every bucket from the three input grids and posts it by sign, then runs
        /// CGSetOff. A negative bucket goes as a positive number into row 0 of its column and its
        /// column-2 gain cell is blanked. A non-negative bucket goes into column 2 and its row-0
        /// cell is blanked, so at most one cell of each pair holds text.
        /// </summary>
        private void CalculateTotalCG()
        {
            double stcg, stcg_111a, stcg_other;
            double ltcg = 0, ltcg20per = 0;
            int i;
            stcg = 0;
            stcg_111a = 0;
            stcg_other = 0;
            // stcg starts with row 12 of each used short-term land column, the value
            // sprSTCGLand_Change left there.
            for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                stcg = stcg + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
            }

            // The displayed short-term total has its own list of cells, with row 57 subtracted,
            // and it is not used by the set-off below.
            txtTotalCGSTCG.Text = Conversions.ToString(stcg + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));

            stcg_111a = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value);

            stcg_other = Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value);

            stcg = stcg + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);

            // Example: stcg_111a = -250 writes 250 to [0,3] and blanks [1,2], while +250 writes
            // 250 to [1,2] and blanks [0,3].
            if (stcg_111a < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-stcg_111a);
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stcg_111a);
            }

            // The stcg_other loss lands in [0,4], which CGSetOff clears below row 0 but does not
            // read as a loss.
            if (stcg_other < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-stcg_other);
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stcg_other);
            }

            // A loss here goes to [0,5], the cell CGSetOff reads as STCGOther.
            if (stcg < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-stcg);
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            }
            else
            {
                // Only this branch also blanks [1,5], the cell that CGSetOff fills when it sets
                // the [0,5] loss against [1,10].
                sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(stcg);
            }

            // ltcg20per starts from row 13 of each used long-term land column, as left by
            // sprLTCGLand_Change.
            for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                ltcg20per = ltcg20per + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
            }

            ltcg20per = ltcg20per + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[104, 4].Value);
            ltcg = Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[78, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[102, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value);
            txtTotalLTCG.Text = Conversions.ToString(ltcg20per + ltcg);

            // The ltcg loss goes to [0,7], which CGSetOff reads as LTCG20Per. The ltcg20per loss
            // goes to [0,8], which CGSetOff reads as LTCGOther.
            if (ltcg < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-ltcg);
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ltcg);
            }

            if (ltcg20per < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-ltcg20per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ltcg20per);
            }
            // CGSetOff must follow the posting above because it reads the row-0 losses just
            // written. The change handler is then called directly with a null sender and null
            // arguments.
            CGSetOff();
            sprCGSetOffLOsses_Change(null, null);
        }

        /// <summary>
        /// Sets the four row-0 losses against the available amounts in column 10 of the set-off
        /// grid. Each step takes the smaller of the remaining loss and the remaining amount, writes
        /// it at the amount's row in the loss's column, and reduces both. Amounts that several
        /// losses draw on (rows 5 and 6) are therefore used up in the order coded. Only local
        /// copies are reduced, and column 10 is not rewritten here.
        /// </summary>
        private void CGSetOff()
        {
            double STCG1115A, STCGOther, STCGTotal, LTCG20Per, LTCGOther, SetOffSTCG1115A, SetOffSTCGOther, LTCGSetOff;
            int i;

            STCG1115A = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            STCGOther = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            LTCG20Per = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            LTCGOther = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);

            // Clears rows 1 to 7 of every loss column, so figures from an earlier run do not
            // remain when a loss shrinks or disappears.
            for (i = 1; i <= 7; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
            }

            SetOffSTCG1115A = (Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            SetOffSTCGOther = (Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            STCGTotal = (Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            LTCGSetOff = (Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));

            // The [0,3] loss draws on row 3, then row 6, then row 5 of column 10. Example: a loss
            // of 1000 against amounts 400, 300 and 500 writes [3,3] = 400, [6,3] = 300 and [5,3] =
            // 300. That leaves 200 in row 5 and nothing in row 6.
            if (STCG1115A > 0)
            {
                if (SetOffSTCGOther > 0)
                {
                    if (SetOffSTCGOther >= STCG1115A)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = STCG1115A;
                        SetOffSTCGOther = SetOffSTCGOther - STCG1115A;
                        STCG1115A = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = SetOffSTCGOther;
                        STCG1115A = STCG1115A - SetOffSTCGOther;
                        SetOffSTCGOther = 0;
                    }
                }

                if (STCG1115A > 0 && LTCGSetOff > 0)
                {
                    if (LTCGSetOff >= STCG1115A)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = STCG1115A;
                        LTCGSetOff = LTCGSetOff - STCG1115A;
                        STCG1115A = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LTCGSetOff;
                        STCG1115A = STCG1115A - LTCGSetOff;
                        LTCGSetOff = 0;
                    }
                }

                if (STCG1115A > 0 && STCGTotal > 0)
                {
                    if (STCGTotal >= STCG1115A)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = STCG1115A;
                        STCGTotal = STCGTotal - STCG1115A;
                        STCG1115A = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = STCGTotal;
                        STCG1115A = STCG1115A - STCGTotal;
                        STCGTotal = 0;
                    }
                }
            }

            // The [0,5] loss uses what the [0,3] loss left, drawing on row 6, then row 1, then row
            // 5. Continuing the example, a loss of 500 finds row 6 spent. It takes 100 from a
            // row-1 amount of 100 into [1,5] and the remaining 200 of row 5 into [5,5], leaving
            // 200 unabsorbed.
            if (STCGOther > 0)
            {
                if (STCGOther > 0 && LTCGSetOff > 0)
                {
                    if (LTCGSetOff >= STCGOther)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = STCGOther;
                        LTCGSetOff = LTCGSetOff - STCGOther;
                        STCGOther = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LTCGSetOff;
                        STCGOther = STCGOther - LTCGSetOff;
                        LTCGSetOff = 0;
                    }
                }

                if (SetOffSTCG1115A > 0)
                {
                    if (SetOffSTCG1115A >= STCGOther)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = STCGOther;
                        SetOffSTCG1115A = SetOffSTCG1115A - STCGOther;
                        STCGOther = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = SetOffSTCG1115A;
                        STCGOther = STCGOther - SetOffSTCG1115A;
                        SetOffSTCG1115A = 0;
                    }
                }

                if (STCGOther > 0 && STCGTotal > 0)
                {
                    if (STCGTotal >= STCGOther)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = STCGOther;
                        STCGTotal = STCGTotal - STCGOther;
                        STCGOther = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = STCGTotal;
                        STCGOther = STCGOther - STCGTotal;
                        STCGTotal = 0;
                    }
                }
            }

            // The [0,7] loss can use only what remains of row 6. When nothing remains, [6,7] is
            // set to 0 rather than left blank.
            if (LTCG20Per > 0)
            {
                if (LTCGSetOff > 0)
                {
                    if (LTCGSetOff >= LTCG20Per)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCG20Per;
                        LTCGSetOff = LTCGSetOff - LTCG20Per;
                        LTCG20Per = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGSetOff;
                        LTCG20Per = LTCG20Per - LTCGSetOff;
                        LTCGSetOff = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }
            }

            // The [0,8] loss can use only what remains of row 5, and it likewise writes 0 when
            // that amount is spent.
            if (LTCGOther > 0)
            {
                if (STCGTotal > 0)
                {
                    if (STCGTotal >= LTCGOther)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = LTCGOther;
                        STCGTotal = STCGTotal - LTCGOther;
                        LTCGOther = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = STCGTotal;
                        LTCGOther = LTCGOther - STCGTotal;
                        STCGTotal = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }
            }
            // Shows the [6,10] cell as it stands, not the LTCGSetOff remainder left after the
            // steps above.
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
        }

        /// <summary>
        /// Adding grbITRDetails to this tab's controls moves the single group box from whichever
        /// tab held it, so it appears over this grid. Rows 12 and the other rows use fixed tags.
        /// Row 8 instead takes the tag of its column-3 cell and calls ITRDetailsSheet both inside
        /// its branch and after it.
        /// </summary>
        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage21.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 12)
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (e.Row == 8)
            {
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
                ITRDetailsSheet();
            }
            else
            {
                ITRDetailsTag = "LTCG_Land";
            }

            ITRDetailsSheet();
        }

        private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The tag is compared case-sensitively. On a match the inline panel is shown at a
            // fixed size and position instead of the shared box, and ITRDetailsTag is left
            // unchanged.
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new System.Drawing.Size(908, 213);
                pnlLTCG9.Location = new System.Drawing.Point(6, 426);
            }
            else
            {
                TabPage21.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // ITRDetailsTag is set before ITRDetailsSheet, so the clicked cell's tag is
                // already in place when that call runs.
                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell, so the grid gains a
        /// blank row for the next entry. Moving back past the first cell adds nothing. The three
        /// handlers below do the same for their own grids.
        /// </summary>
        private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54D_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54GA_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Follows the same shared-box pattern on TabPage16, passing the clicked cell's tag through
        /// ITRDetailsTag.
        /// </summary>
        private void sprBalanceSheet_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage16.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprBalanceSheet_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Follows the same pattern on TabPage20 for the sprSchBP grid.
        /// </summary>
        private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage20.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        private void txtTotClosingBlc_TextChanged(object sender, System.EventArgs e)
        {
            // Val reads only the leading number of the text, so "12abc" stores 12 and text without
            // a leading number stores 0. The cell is updated on every text change.
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = Conversion.Val(txtTotClosingBlc.Text);
        }
    }
}
