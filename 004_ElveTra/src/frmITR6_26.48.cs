/*
 * Part of the ITR-6 return form: it loads template tables for the detail grids, sizes spread
 * controls to their tab pages, and recomputes totals on the trading, manufacturing and
 * capital-gains land sheets. It also opens a shared details box when a cell button is clicked.
 * Edits cascade: the manufacturing sheet writes its result into spr_Trading_Ind and calls that
 * sheet's change handler, and sprTrading writes into sprPLAccount the same way, so an upstream
 * change flows down. Each button handler moves the single grbITRDetails box into the current tab
 * and sets ITRDetailsTag from a fixed string or a cell tag, and only then calls ITRDetailsSheet,
 * which works on that tag.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Loads IT_TablePrint rows for AssesseeNo '-1', the current AY and ITR-6 into
        /// dtBS_OthReserve. It then gives each detail grid its own DataTable.Copy of that table, so
        /// every grid starts with the same columns and rows but an edit to one table does not reach
        /// the others.
        /// </summary>
        private void FillITRDetails()
        {
            TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-6'";
            dtBS_OthReserve = Connect.GetTable(TPITRMod1.strsql);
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
            // The schedule table is reloaded from ScheduleSH_AL with the same AssesseeNo and AY
            // filter, but without the ITRType filter used above.
            TPITRMod1.dtScheduleSH_AL.Clear();
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.ToString() + "'";
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
        }
        
        /// <summary>
        /// Fits the spread controls on one tab to that tab, chosen by intSheetNo. Most cases set
        /// widths to the tab page width less 50, and the rest set heights; for example, with
        /// TabPage29 at 900 pixels wide every spread in case 1 becomes 850 wide. Sheet numbers 3,
        /// 4, 27, 28 and 29, and any number without a case, leave all sizes unchanged.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 1:
                    {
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
                        sprBalanceSheet.Height = TabPage24.Height - 50;
                        break;
                    }

                // Height margins differ by case: 50 for the balance sheet, 30 here and in case 30,
                // and 10 in case 11.
                case 5:
                    {
                        sprOI.Height = TabPage26.Height - 30;
                        break;
                    }

                case 11:
                    {
                        sprSchBP.Height = TabPage8.Height - 10;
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
                        sprCG112A.Width = TabPage33.Width - 50;
                        break;
                    }

                case 32:
                    {
                        sprCG115AD.Width = TabPage34.Width - 50;
                        break;
                    }

                case 30:
                    {
                        sprIndPL.Height = TabPage30.Height - 30;
                        break;
                    }

                case 33:
                    {
                        sprVDA.Width = TabPage35.Width - 50;
                        break;
                    }

                case 3:
                case 4:
                case 27:
                case 28:
                case 29:
                    {
                        break;
                    }
            }
        }

        /// <summary>
        /// Shows the details box on the trading tab; the tag in column 5 of the clicked row decides
        /// which detail list ITRDetailsSheet opens.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Adding the box to this tab's Controls moves it away from any tab that held it
            // before, because a WinForms control has only one parent; BringToFront keeps it above
            // the spread.
            TabPage31.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Recomputes the trading sheet's subtotals in column 6 and passes the result on to the
        /// P&amp;L sheet. Conversion.Val reads blank or non-numeric text as 0, so empty rows add
        /// nothing. The steps run in dependency order: rows 5 and 16 are filled before row 17 adds
        /// them, row 17 before row 19, and rows 19, 26 and 39 before row 41.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 5 sums rows 2 to 4; for example, 100, 50 and 25 give 175.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            // Row 39 sums the eleven rows 28 to 38.
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 is row 19 less rows 20, 21, 26, 39 and 40; for example, 1000 less 100, 0,
            // 200, 300 and 50 gives 350.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // The P&L cell adds rows 41, 43 and 45; this handler reads rows 43 and 45 but does not
            // compute them. sprPLAccount_Change is then called directly with null arguments to
            // rerun the P&L totals without a real edit event.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[45, 6].Value);
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// When the Advance event reports a forward move, one column is appended to the sheet and
        /// SprLandWidth is applied to it again.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Same as the long-term handler: a forward advance appends a column and reapplies
        /// SprLandWidth.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Row 11 is the deduction row that sprSTCGLand_Change subtracts from the balance, so a
        /// button there opens the STCG_LandDed list; a button in any other row opens STCG_Land.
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

        /// <summary>
        /// A button tagged STCG_DTAA opens pnlstcg4 at a fixed size and position instead of the
        /// details box. The comparison is case-sensitive, so a tag that differs only in case goes
        /// to the details path.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false)))
            {
                pnlstcg4.BringToFront();
                pnlstcg4.Visible = true;
                pnlstcg4.Size = new Size(879, 196);
                pnlstcg4.Location = new Point(119, 271);
            }
            else
            {
                // Any other tag is passed unchanged to ITRDetailsSheet through ITRDetailsTag.
                TabPage6.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// Follows the same split as the STCG handler: LTCG_DTAA shows pnlLTCG9 at a fixed size and
        /// position, and every other tag opens the details box on TabPage15.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {


            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false)))
            {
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
        /// Row 12 is the deduction row that sprLTCGLand_Change subtracts, so it opens LTCG_LandDed.
        /// Row 8 takes the tag stored in column 3 of that row, and every other row opens LTCG_Land.
        /// </summary>
        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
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
        /// Recomputes each land column of the long-term sheet, sums the final balances into
        /// txtTotalLTCGImmblPrprty, then calls CalculateTotalCG. Columns from index 4 up to the
        /// last non-empty column are processed; if there are none, the loop does not run and the
        /// total box stays empty. The loop counter is the form-level field i.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The box is emptied first because it serves as the running accumulator, and Val of
            // empty text is 0.
            txtTotalLTCGImmblPrprty.Text = "";
            var loopTo = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                // Row 10 totals rows 6, 8 and 9, and row 11 is row 4 less that total; for example,
                // 500000 with 200000, 50000 and 10000 gives 260000 and a balance of 240000.
                sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                // A positive row-12 value larger than row 11 yields 0 rather than a negative
                // balance; for example, 300000 against 240000 gives 0, while 100000 gives 140000.
                // A row-12 value that is zero, negative or not above row 11 is simply subtracted.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                }

                // Each column's row-13 result is added to the number parsed from the box, so after
                // the loop the box holds the sum over all processed columns.
                txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalLTCGImmblPrprty.Text), sprLTCGLand_Sheet1.Cells[13, i].Value));
            }

            CalculateTotalCG();
        }

        /// <summary>
        /// Does the same per-column work as the long-term handler, with every row one lower, and
        /// keeps no total box before CalculateTotalCG.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                // Row 9 totals rows 6 to 8, and row 10 is row 4 less that total; for example,
                // 300000 less 150000, 20000 and 5000 gives 125000.
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0d & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    // If the deduction exceeds the gain, the previous deduction is deemed adjusted against that gain,
                    // so the balance is 0; otherwise the balance is the gain less the deduction.
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    // For example, a balance of 125000 with 25000 in row 11 leaves 100000 in row
                    // 12.
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
                }

            }

            CalculateTotalCG();
        }

        /// <summary>
        /// Recomputes the manufacturing sheet's subtotals in column 5 and writes row 24 into row 40
        /// of spr_Trading_Ind, so results flow from manufacturing into trading.
        /// </summary>
        private void sprManu_Ac_Ind_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprManu_Ac_Ind_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value));
            sprManu_Ac_Ind_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value));
            sprManu_Ac_Ind_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value));
            // Row 19 adds rows 3, 4, 5, 10 and 18, so rows 3, 10 and 18 have to be computed above
            // it first.
            sprManu_Ac_Ind_Sheet1.Cells[19, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value));
            sprManu_Ac_Ind_Sheet1.Cells[23, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value));
            // Row 24 is row 19 less row 23; for example, 800 less 120 gives 680, which becomes
            // spr_Trading_Ind row 40.
            sprManu_Ac_Ind_Sheet1.Cells[24, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value));
            spr_Trading_Ind_Sheet1.Cells[40, 5].Value = Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value);
            // Calling the trading handler directly with null arguments reruns its totals so the
            // new row-40 value takes effect without a real edit event.
            spr_Trading_Ind_Change(null, null);
        }
    }
}
