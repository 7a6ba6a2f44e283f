/*
 * Builds the ITR-6 form's working tables, sizes its spread grids for each tab, opens the shared
 * detail editor from grid buttons and recalculates the trading account and land capital-gains
 * grids. FillITRDetails runs one query and copies its result into every detail table, so they all
 * share one column layout. Each ButtonClicked handler moves the single grbITRDetails group box
 * into its own tab and sets ITRDetailsTag before calling ITRDetailsSheet, which reads that tag.
 * Each Change handler writes computed cells and then passes control onward, to sprPLAccount_Change
 * or CalculateTotalCG, so later totals see the new values.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Loads rows from IT_TablePrint for AssesseeNo '-1', the current strAY and ITR-type
        /// 'ITR-6'. It uses that result as the base for every detail DataTable, then reloads
        /// dtScheduleSH_AL the same way.
        /// </summary>
        private void FillITRDetails()
        {
            // strAY is joined straight into the SQL text, so its value must already be a valid
            // literal with no stray quote.
            TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-6'";
            dtBS_OthReserve = Connect.GetTable(TPITRMod1.strsql);

            // DataTable.Copy copies both structure and rows, so each detail table starts from the
            // same content but is edited on its own. A change to one table does not reach
            // dtBS_OthReserve or any other table.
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

            // Clear empties the table the field points to now. The next line then replaces the
            // reference with a newly fetched table.
            TPITRMod1.dtScheduleSH_AL.Clear();
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.ToString() + "'";
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
        }

        /// <summary>
        /// Resizes the spreads on one tab, chosen by intSheetNo. Width-driven cases use the tab
        /// width minus 50. For example, a TabPage29 that is 1000 wide gives its grids a width of
        /// 950. Height-driven cases subtract 50, 30 or 10. Numbers with no case, such as 3, change
        /// nothing.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 1:
                    {
                        //PartA General
                        sprBusiness.Width = TabPage29.Width - 50;
                        sprKeyPersons.Width = TabPage29.Width - 50;
                        sprHoldingStatus.Width = TabPage29.Width - 50;
                        sprSubsidaryStatus.Width = TabPage29.Width - 50;
                        sprFrnCompUltimatePrntCompDtls.Width = TabPage29.Width - 50;
                        sprFrnCompImmediatePrntCompDtls.Width = TabPage29.Width - 50;
                        sprOwnership.Width = TabPage29.Width - 50;
                        sprShareHolder.Width = TabPage29.Width - 50;
                        sprKeyPersons.Width = TabPage29.Width - 50;
                        break;
                    }

                case 2:
                    {
                        //Balance Sheet
                        sprBalanceSheet.Height = TabPage24.Height - 50;
                        break;
                    }

                case 5:
                    {
                        //Other Info
                        sprOI.Height = TabPage26.Height - 30;
                        break;
                    }


                case 11:
                    {
                        sprSchBP.Height = TabPage8.Height - 10;
                        break;
                    }


                case 23:
                    {  
                        sprBBS.Width = TabPage4.Width - 50;
                        break;
                    }

                case 24:
                    {
                        sprTDS26QB.Width = TabPage12.Width - 50;
                        sprTDS16A.Width = TabPage12.Width - 50;
                        sprTCS.Width = TabPage12.Width - 50;
                        break;
                    }

                case 25:
                    {
                        sprPTI.Width = TabPage13.Width - 50;
                        break;
                    }

                case 26:
                    // Schedule Foreign Assets
                    {
                        sprSchITR2FAA.Width = TabPage18.Width - 50;
                        sprSchITR2FA2.Width = TabPage18.Width - 50;
                        sprSchITR2FA3.Width = TabPage18.Width - 50;
                        sprSchITR2FA4.Width = TabPage18.Width - 50;
                        sprITR2SchFAB.Width = TabPage18.Width - 50;
                        sprITR2SchFAC.Width = TabPage18.Width - 50;
                        sprITR2SchFAD.Width = TabPage18.Width - 50;
                        sprITR2SchFAE.Width = TabPage18.Width - 50;
                        sprITR2SchFAF.Width = TabPage18.Width - 50;
                        sprITR2SchFAG.Width = TabPage18.Width - 50;
                        break;
                    }


                case 31:
                    {
                        // 112A 
                        sprCG112A.Width = TabPage33.Width - 50;
                        break;
                    }

                case 32:
                    {
                        // 115AD 
                        sprCG115AD.Width = TabPage34.Width - 50;
                        break;
                    }

                case 30:
                    {
                        // Ind AS
                        sprIndPL.Height = TabPage30.Height - 30;
                        break;
                    }

                case 33:
                    {
                        // VDA
                        sprVDA.Width = TabPage35.Width - 50;
                        break;
                    }
            }
        }

        /// <summary>
        /// The group box is re-parented into TabPage31 and brought to the front, so it covers the
        /// trading grid.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage31.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;

            // The tag always comes from column 5 of the clicked row, whichever button column
            // raised the event.
            ITRDetailsTag = Convert.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Conversion.Val reads leading numeric text. An entry like "12abc" counts as 12, and
            // text with no leading digits counts as 0. Row 5 is the sum of rows 2 to 4 in column
            // 6.
            sprTrading_Sheet1.Cells[5, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));

            // Row 16 is the sum of rows 8 to 15.
            sprTrading_Sheet1.Cells[16, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            // Row 17 adds rows 5, 6 and 16. It must run after the two lines above, or it would
            // read stale subtotals.
            sprTrading_Sheet1.Cells[17, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));

            // Row 19 is row 17 plus row 18.
            sprTrading_Sheet1.Cells[19, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));

            // Row 26 is the sum of rows 23 to 25.
            sprTrading_Sheet1.Cells[26, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));

            // Row 39 is the sum of rows 28 to 38.
            sprTrading_Sheet1.Cells[39, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 is row 19 minus rows 20, 21, 26, 39 and 40. For example, 1000 − 100 − 50 −
            // 200 − 300 − 0 gives 350. This depends on rows 19, 26 and 39 being computed first.
            sprTrading_Sheet1.Cells[41, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // Carries row 41 plus row 43 into the first row of the P&L grid. Row 43 is not
            // computed here, so it keeps whatever the user entered.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value);
            // Re-runs the P&L recalculation with null arguments, so that handler cannot rely on
            // its sender or event data.
            sprPLAccount_Change(null, null);
        }



        /// <summary>
        /// When the user moves past the last cell, one column is added for another entry and
        /// SprLandWidth re-applies the column widths to the grid.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Row 11 opens the deduction details ("STCG_LandDed"). Every other row opens "STCG_Land".
        /// </summary>
        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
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

        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // A "STCG_DTAA" button opens pnlstcg4 at a fixed size and position instead. It returns
            // before the shared group box is moved or ITRDetailsTag is changed.
            if (Convert.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag) == "STCG_DTAA")
            {
                pnlstcg4.BringToFront();
                pnlstcg4.Visible = true;
                pnlstcg4.Size = new Size(879, 196);
                pnlstcg4.Location = new Point(119, 271);
                return;
            }
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;

            ITRDetailsTag = Convert.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);

            ITRDetailsSheet();
        }

        private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // A "LTCG_DTAA" button shows pnlLTCG9 in place of the detail editor and leaves
            // ITRDetailsTag untouched.
            if (Convert.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag) == "LTCG_DTAA")
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(953, 197);
                pnlLTCG9.Location = new Point(6, 426);
                pnlLTCG9.BringToFront();
                return;
            }
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;

            ITRDetailsTag = Convert.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;

            // Row 12 opens the deduction details and row 8 takes its tag from column 3 of that
            // row. Any other row falls back to "LTCG_Land".
            if (e.Row == 12)
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (e.Row == 8)
            {
                ITRDetailsTag = Convert.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
            }
            else
            {
                ITRDetailsTag = "LTCG_Land";
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// Recalculates each property column of the LTCG land grid and splits the resulting gains
        /// into totals before and after 23 July 2024. The two text boxes are cleared first because
        /// the loop adds into them.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotLTCGBF23July.Text = "";
            txtTotLTCGAF23July.Text = "";

            // Data columns start at index 4. The loop index i is a class field, not a local
            // variable, so any code sharing it sees its last value.
            for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                // Row 16 holds a date. On or after 23 July 2024 the cost comes from row 6; before
                // it, from row 7; rows 8 and 9 are added in both cases. If row 16 is not a valid
                // date, row 10 keeps its old value.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text) == true)
                {
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), new DateTime(2024, 7, 23)) >= 0)
                    {
                        // After July 23, 2024
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                    }
                    else
                    {
                        // Before July 23, 2024
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                    }
                }

                // The gain in row 11 is row 4 minus row 10. For example, 500000 − 300000 gives
                // 200000.
                sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);

                //Deduction 54EC is greater then LTCG
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                }

                // Adds row 13 to the before or after total by the same date test. A column with no
                // valid date adds to neither total.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text) == true)
                {
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), new DateTime(2024, 7, 23)) >= 0)
                    {
                        // After July 23, 2024
                        txtTotLTCGAF23July.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotLTCGAF23July.Text), sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                    else
                    {
                        // Before July 23, 2024
                        txtTotLTCGBF23July.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotLTCGBF23July.Text), sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                }
            }

            // The overall total is the before and after sums added together. A column with no
            // valid date is not included.
            txtTotalLTCGImmblPrprty.Text = Convert.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(txtTotLTCGAF23July.Text));
            // Called after the totals are written so the overall capital-gains figures use them.
            CalculateTotalCG();
        }

        /// <summary>
        /// Runs the same per-column steps as the LTCG grid, one row higher and with no date split.
        /// Row 9 is rows 6 to 8, row 10 is row 4 minus row 9, and row 12 is row 10 less the row 11
        /// deduction, or 0 if the deduction is larger. No text-box totals are kept.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);

                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);

                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
                }
            }
            CalculateTotalCG();
        }
    }
}
