/*
 * Loads template rows for the ITR-6 form into DataTables, sizes spread grids to their tab pages,
 * and handles spread events. The change handlers recompute fixed-row totals in a spread. They then
 * push a result into a downstream sheet by calling that sheet's change handler directly:
 * manufacturing feeds the individual trading sheet, and trading feeds the P&L sheet. The two land
 * sheets instead recompute per column and then call CalculateTotalCG. The button handlers share
 * one group box, grbITRDetails, which they move into the current tab page. They tell
 * ITRDetailsSheet which detail to show only through the ITRDetailsTag field, set just before the
 * call.
 */
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using ElvaTec;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra {
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fetches one set of IT_TablePrint rows, keyed by the literal AssesseeNo '-1', the current
        /// AY and ITRType 'ITR-6'. It then gives each detail table its own DataTable.Copy of them.
        /// Copy duplicates both structure and rows, so editing one table later does not change the
        /// others.
        /// </summary>
        private void FillITRDetails()
        {
            // TPITRMod1.strsql is a shared module field, so it is overwritten here and again for
            // the second query. Each query string must be assigned right before the GetTable call
            // that uses it.
            TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-6'";
            dtBS_OthReserve = Connect.GetTable(TPITRMod1.strsql);
            // Every table from here to dtOL_Payment starts with the same rows, because each is a
            // copy of dtBS_OthReserve taken immediately after it is loaded.
            dtLTCG_9dDed = dtBS_OthReserve.Copy();
            dtLTCG_2a = dtBS_OthReserve.Copy();
            dtLTCG_Improve = dtBS_OthReserve.Copy();
            dtLTCG_DeemedInc = dtBS_OthReserve.Copy();
            dtLTCG_Land = dtBS_OthReserve.Copy();
            dtLTCG_LandDed = dtBS_OthReserve.Copy();
            dtSTCG_DeemedCG = dtBS_OthReserve.Copy();
            dtSTCG_6FDed = dtBS_OthReserve.Copy();
            dtSTCG_LandDed = dtBS_OthReserve.Copy();
            dtSTCG_Land = dtBS_OthReserve.Copy();
            dtPL_TR_OOR = dtBS_OthReserve.Copy();
            dtPL_TR_ODE = dtBS_OthReserve.Copy();
            dtPL_AOI = dtBS_OthReserve.Copy();
            dtPL_OthEx = dtBS_OthReserve.Copy();
            dtPL_BadD = dtBS_OthReserve.Copy();
            dtPL_OthBadD = dtBS_OthReserve.Copy();
            dtPL_44AE = dtBS_OthReserve.Copy();
            dtBP_Exempt = dtBS_OthReserve.Copy();
            dtBP_IncCredited = dtBS_OthReserve.Copy();
            dtPLIAS_TR_OOR = dtBS_OthReserve.Copy();
            dtPLIAS_TR_ODE = dtBS_OthReserve.Copy();
            dtPLIAS_AOI = dtBS_OthReserve.Copy();
            dtPLIAS_OthEx = dtBS_OthReserve.Copy();
            dtPLIAS_BadD = dtBS_OthReserve.Copy();
            dtPLIAS_OthBadD = dtBS_OthReserve.Copy();
            dtPLIAS_44AE = dtBS_OthReserve.Copy();
            dtPLIAS_ItemsNotRecls = dtBS_OthReserve.Copy();
            dtPLIAS_ItemsRecls = dtBS_OthReserve.Copy();
            dtSTCG_2a = dtBS_OthReserve.Copy();
            dtOL_Sale = dtBS_OthReserve.Copy();
            dtOL_RecOth = dtBS_OthReserve.Copy();
            dtOL_Payment = dtBS_OthReserve.Copy();
            // Clear empties the table object the field currently refers to. The next two lines
            // then point the field at a freshly loaded table for the same AY.
            TPITRMod1.dtScheduleSH_AL.Clear();
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.ToString() + "'";
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
        }
        /// <summary>
        /// Resizes the spreads on one tab page to that page's size minus a fixed margin. For
        /// example, a TabPage29 width of 1000 gives each of its spreads a width of 950.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            // Only the listed sheet numbers do anything. Any number not listed falls through the
            // switch and changes nothing.
            switch (intSheetNo)
            {
                case 1:
                    {
                        // checked makes the subtraction throw OverflowException instead of
                        // wrapping. The same applies to every size computed in this method.
                        sprBusiness.Width = checked(TabPage29.Width - 50);
                        sprKeyPersons.Width = checked(TabPage29.Width - 50);
                        sprHoldingStatus.Width = checked(TabPage29.Width - 50);
                        sprSubsidaryStatus.Width = checked(TabPage29.Width - 50);
                        sprFrnCompUltimatePrntCompDtls.Width = checked(TabPage29.Width - 50);
                        sprFrnCompImmediatePrntCompDtls.Width = checked(TabPage29.Width - 50);
                        sprOwnership.Width = checked(TabPage29.Width - 50);
                        sprShareHolder.Width = checked(TabPage29.Width - 50);
                        sprKeyPersons.Width = checked(TabPage29.Width - 50);
                        break;
                    }

                case 2:
                    {
                        // Only height is adjusted for this sheet, unlike the width-only cases
                        // above.
                        sprBalanceSheet.Height = checked(TabPage24.Height - 50);
                        break;
                    }

                case 5:
                    {
                        sprOI.Height = checked(TabPage26.Height - 30);
                        break;
                    }

                case 11:
                    {
                        sprSchBP.Height = checked(TabPage8.Height - 10);
                        break;
                    }

                case 23:
                    {
                        sprBBS.Width = checked(TabPage4.Width - 50);
                        break;
                    }

                case 24:
                    {
                        sprTDS26QB.Width = checked(TabPage12.Width - 50);
                        sprTDS16A.Width = checked(TabPage12.Width - 50);
                        sprTCS.Width = checked(TabPage12.Width - 50);
                        break;
                    }

                case 25:
                    {
                        sprPTI.Width = checked(TabPage13.Width - 50);
                        break;
                    }

                case 26:
                    {
                        sprSchITR2FAA.Width = checked(TabPage18.Width - 50);
                        sprSchITR2FA2.Width = checked(TabPage18.Width - 50);
                        sprSchITR2FA3.Width = checked(TabPage18.Width - 50);
                        sprSchITR2FA4.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAB.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAC.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAD.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAE.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAF.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAG.Width = checked(TabPage18.Width - 50);
                        break;
                    }

                case 31:
                    {
                        sprCG112A.Width = checked(TabPage33.Width - 50);
                        break;
                    }

                case 32:
                    {
                        sprCG115AD.Width = checked(TabPage34.Width - 50);
                        break;
                    }

                // Sheets 27, 28, 29, 3 and 4 are named explicitly but left at their designed size.
                case 27:
                case 28:
                case 29:
                case 3:
                case 4:
                    break;

                case 30:
                    {
                        // Uses a 30-pixel margin here, while the other height cases use 50 (sheet
                        // 2) or 10 (sheet 11).
                        sprIndPL.Height = checked(TabPage30.Height - 30);
                        break;
                    }

                case 33:
                    {
                        sprVDA.Width = checked(TabPage35.Width - 50);
                        break;
                    }
            }
        }

        /// <summary>
        /// The detail tag always comes from column 5 of the clicked row, whichever column's button
        /// was pressed.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Adding grbITRDetails to this tab's Controls moves it out of whatever container held
            // it before. That lets the single group box serve every tab.
            TabPage31.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Rebuilds the totals in column 6 of the trading sheet, then carries the result into the
        /// P&amp;L sheet. Conversion.Val reads the leading number of each cell's value, so text
        /// that does not start with a number counts as 0.
        /// </summary>
        private void sprTrading_Change(object sender, ChangeEventArgs e)
        {
            // Row 5 is rows 2 to 4 added together, for example 100 + 200 + 0 = 300.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[2, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[3, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 6].Value)));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[8, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[9, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[10, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[11, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[12, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[13, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[14, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[15, 6].Value)));
            // Row 17 reads rows 5 and 16 back from the sheet, so the two lines above must run
            // first. Row 6 is taken as entered.
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[5, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[6, 6].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[16, 6].Value)));
            // Row 19 depends on row 17, written on the previous line, plus row 18.
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[17, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[18, 6].Value)));
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[23, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[24, 6].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 6].Value)));
            // Row 39 is the sum of rows 28 to 38.
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[28, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[29, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[30, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[31, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[32, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[33, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[34, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[35, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[36, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[37, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[38, 6].Value)));
            // Row 41 starts from row 19 and subtracts rows 20, 21, 26, 39 and 40. For example,
            // 1000 − 0 − 0 − 150 − 300 − 50 = 500. It must come after the lines that compute rows
            // 19, 26 and 39.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[19, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[20, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[21, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[26, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[39, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[40, 6].Value)));
            // The P&L sheet's first cell receives row 41 plus row 43, stored as a number in Value
            // rather than as Text.
            sprPLAccount_Sheet1.Cells[0, 6].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[41, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[43, 6].Value)));
            // Calls the P&L change handler directly with null arguments so its own totals pick up
            // the value just written.
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// On a forward advance only, appends one column to the land sheet and then reapplies the
        /// module's column widths. This is how the sheet grows by one column.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprLTCGLand_Sheet1;
                    // checked makes an overflowing column count throw rather than wrap.
                    withBlock.ColumnCount = checked(withBlock.ColumnCount + 1);
                }

                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Same as the long-term land handler: a forward advance adds one column and then resets
        /// widths through TPITRMod1.SprLandWidth.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprSTCGLand_Sheet1;
                    withBlock.ColumnCount = checked(withBlock.ColumnCount + 1);
                }

                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Row 11 selects the deduction detail. It is the same row that sprSTCGLand_Change
        /// subtracts from row 10. Any other row gets the general land detail.
        /// </summary>
        private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 11)
            {
                ITRDetailsTag = "STCG_LandDed";
            }
            else
            {
                ITRDetailsTag = "STCG_Land";
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// A cell tagged exactly "STCG_DTAA" opens the fixed-size panel pnlstcg4 instead of the
        /// shared group box. The comparison is binary (textCompare false), so a tag that differs
        /// only in case takes the else branch.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false))
            {
                pnlstcg4.BringToFront();
                pnlstcg4.Visible = true;
                // Size and location are reset on every click, so the panel always appears at the
                // same place within its container.
                pnlstcg4.Size = new Size(879, 196);
                pnlstcg4.Location = new Point(119, 271);
            }
            else
            {
                TabPage6.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // For all other tags, the clicked cell's own tag names the detail to show.
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// Mirrors the STCG handler: the "LTCG_DTAA" tag shows pnlLTCG9, while any other tag shows
        /// the group box on TabPage15 with that tag.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
            {
                // Unlike the STCG branch, the panel is made visible and positioned before
                // BringToFront.
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(953, 197);
                pnlLTCG9.Location = new Point(6, 426);
                pnlLTCG9.BringToFront();
            }
            else
            {
                TabPage15.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// Picks the detail tag by row. Row 12, the deduction row used by sprLTCGLand_Change, gives
        /// "LTCG_LandDed". Row 8 takes the tag stored in column 3 of that row. Every other row
        /// gives "LTCG_Land".
        /// </summary>
        private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 12)
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (e.Row == 8)
            {
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
            }
            else
            {
                ITRDetailsTag = "LTCG_Land";
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// Recomputes each land column from column 4 up to the last non-empty column, then
        /// refreshes the overall totals. If the sheet has 4 or fewer non-empty columns, the loop
        /// does not run, but CalculateTotalCG still does.
        /// </summary>
        private void sprLTCGLand_Change(object sender, ChangeEventArgs e)
        {
            int lastColumn = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            // i is not declared here, so it is a class member. After the loop it is left at
            // lastColumn + 1.
            for (i = 4; i <= lastColumn; i = checked(i + 1))
            {
                // Row 10 is the sum of rows 7, 8 and 9. Row 11 is then row 4 minus row 10. For
                // example, 1000 − (300 + 100 + 100) = 500.
                sprLTCGLand_Sheet1.Cells[10, i].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value));
                sprLTCGLand_Sheet1.Cells[11, i].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value)));
                // The result in row 13 is forced to 0 only when row 12 is positive and larger than
                // row 11. With row 11 = 500: row 12 = 600 gives 0, and row 12 = 200 gives 300. A
                // zero or negative row 12 is simply subtracted, so −50 gives 550. Because & is
                // used, both sides are always evaluated.
                if (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > 0d & Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)));
                }
            }

            // Runs once after all columns are updated, not once per column.
            CalculateTotalCG();
        }

        /// <summary>
        /// Same calculation as sprLTCGLand_Change, shifted up one row. Row 9 is the sum of rows 6
        /// to 8, and row 10 is row 4 minus row 9. Row 12 is 0 when row 11 is positive and exceeds
        /// row 10; otherwise it is row 10 minus row 11.
        /// </summary>
        private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
        {
            int lastColumn = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
            // Also uses the class-level i, so this loop overwrites whatever the other land loop
            // left in it.
            for (i = 4; i <= lastColumn; i = checked(i + 1))
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, i].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, i].Value));
                sprSTCGLand_Sheet1.Cells[10, i].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, i].Value)));
                if (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > 0d & Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)));
                }
            }

            CalculateTotalCG();
        }

        /// <summary>
        /// Rebuilds the column 5 totals of the manufacturing sheet and copies the final figure into
        /// the individual trading sheet. Each total is written before any later line reads it back.
        /// </summary>
        private void sprManu_Ac_Ind_Change(object sender, ChangeEventArgs e)
        {
            sprManu_Ac_Ind_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[10, 5].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value)));
            // Row 18 is the sum of rows 12 to 17.
            sprManu_Ac_Ind_Sheet1.Cells[18, 5].Text = Conversions.ToString(((((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value)));
            // Row 19 adds rows 3, 4, 5, 10 and 18, so rows 3, 10 and 18 must already have been
            // rebuilt above.
            sprManu_Ac_Ind_Sheet1.Cells[19, 5].Text = Conversions.ToString((((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[23, 5].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value)));
            // Row 24 is row 19 minus row 23. For example, 1000 − 250 = 750, and that 750 is what
            // gets carried over.
            sprManu_Ac_Ind_Sheet1.Cells[24, 5].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value)));
            // Row 40 of the trading sheet is overwritten with the manufacturing result each time
            // this handler runs.
            spr_Trading_Ind_Sheet1.Cells[40, 5].Value = Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value));
            // Invokes the trading sheet's change handler directly with null arguments so its
            // totals include the new row 40 value.
            spr_Trading_Ind_Change(null, null);
        }

        /// <summary>
        /// Unlike sprTrading_ButtonClicked, the tag is read from the clicked cell itself rather
        /// than from a fixed column. The group box is moved into TabPage32 first.
        /// </summary>
        private void spr_Trading_Ind_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage32.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }
    }
}
