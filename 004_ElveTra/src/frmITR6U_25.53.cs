/*
 * Loads the ITR-6 detail tables from the database, sizes spreadsheet controls to their tab pages,
 * and recalculates the trading and capital-gains land sheets when cells change. Detail buttons on
 * the trading and capital-gains sheets move the one shared grbITRDetails group box onto the
 * current tab, set ITRDetailsTag from the clicked row, and then call ITRDetailsSheet. Cells tagged
 * STCG_DTAA or LTCG_DTAA show a fixed panel instead. After recomputing their derived rows, the
 * Change handlers hand control on: the trading sheet calls sprPLAccount_Change, and the land
 * sheets call CalculateTotalCG.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// 'Read Table and Fill it in particular tables for ITR6 to print ITR Values
        /// </summary>
        private void FillITRDetails()
        {
            // Fetches the IT_TablePrint rows for AssesseeNo '-1', the current strAY and ITR type
            // ITR-6. Apostrophes in the year are doubled so the value stays inside its SQL string
            // literal.
            TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.Replace("'", "''") + "' and ITRType='ITR-6'";
            dtBS_OthReserve = Connect.GetTable(TPITRMod1.strsql);
            // Each Copy gives a separate DataTable with the same columns and rows as
            // dtBS_OthReserve. All detail tables start with identical content, and rows later
            // added to or removed from one of them do not appear in the others.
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
            // Clear empties the table object the field holds now, before the field is pointed at
            // the newly fetched table, so any other reference to the old object sees it empty.
            TPITRMod1.dtScheduleSH_AL.Clear();
            // This query uses the same quoting as above but has no ITR type filter, only
            // AssesseeNo '-1' and the year.
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "'";
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
        }

        /// <summary>
        /// 'Set Spread Sheet width
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            // Stretches each sheet to its host tab page less a fixed margin: 50 pixels for widths,
            // and 30 or 10 for heights. Example: with TabPage29 at 1000 pixels wide, every spread
            // in case 1 becomes 950 wide. Cases 3, 4 and 27 to 29, and any number not listed,
            // change nothing.
            switch (intSheetNo)
            {
                case 1:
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
                case 2:
                    sprBalanceSheet.Height = TabPage24.Height - 50;
                    break;
                case 3:
                case 4:
                case 27:
                case 28:
                case 29:
                    break;
                case 5:
                    sprOI.Height = TabPage26.Height - 30;
                    break;
                case 11:
                    sprSchBP.Height = TabPage8.Height - 10;
                    break;
                case 23:
                    sprBBS.Width = TabPage4.Width - 50;
                    break;
                case 24:
                    sprTDS26QB.Width = TabPage12.Width - 50;
                    sprTDS16A.Width = TabPage12.Width - 50;
                    sprTCS.Width = TabPage12.Width - 50;
                    break;
                case 25:
                    sprPTI.Width = TabPage13.Width - 50;
                    break;
                case 26:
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
                case 31:
                    sprCG112A.Width = TabPage33.Width - 50;
                    break;
                case 32:
                    sprCG115AD.Width = TabPage34.Width - 50;
                    break;
                case 30:
                    sprIndPL.Height = TabPage30.Height - 30;
                    break;
                case 33:
                    sprVDA.Width = TabPage35.Width - 50;
                    break;
            }
        }
        /// <summary>
        /// Moves grbITRDetails into TabPage31, since a WinForms control has one parent at a time.
        /// The detail key comes from the Tag in column 5 of the clicked row and is set before
        /// ITRDetailsSheet runs.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage31.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Rebuilds the column 6 subtotal chain on every edit. Conversion.Val turns blank or
        /// non-numeric text into 0, so empty cells count as zero.
        /// </summary>
        private void sprTrading_Change(object sender, ChangeEventArgs e)
        {
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            // Rows 5 and 16 must be written first, because row 17 adds them to row 6; row 19 then
            // adds row 17 to row 18.
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 is row 19 less rows 20, 21, 26, 39 and 40, so rows 26 and 39 must already be
            // summed. Example: 1000 − 100 − 50 − 200 − 300 − 0 gives 350.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // The first row of the P&L sheet receives row 41 plus row 43. Its Change handler is
            // then called directly with null arguments, so the P&L totals update without a user
            // edit there.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value);
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// When the Advance event reports forward movement, one column is appended and
        /// TPITRMod1.SprLandWidth is applied to the sheet. Once the new column holds data, the
        /// Change handler's loop includes it.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Same column growth as the LTCG land sheet, applied to the STCG land sheet.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Row 11 opens the deduction details, and row 11 is also the row sprSTCGLand_Change
        /// subtracts as the deduction. Any other row opens the STCG_Land details.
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
        /// A cell tagged exactly STCG_DTAA shows pnlstcg4 at a fixed size and position instead of
        /// the detail box. The comparison is binary, so case matters. Any other tag is used as
        /// ITRDetailsTag.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false))
            {
                pnlstcg4.BringToFront();
                pnlstcg4.Visible = true;
                pnlstcg4.Size = new Size(879, 196);
                pnlstcg4.Location = new Point(119, 271);
            }
            else
            {
                TabPage6.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// Same split as the STCG sheet: a LTCG_DTAA tag shows pnlLTCG9 at a fixed spot, and any
        /// other tag opens the detail box on TabPage15.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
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
        /// Row 12, the deduction row read by sprLTCGLand_Change, maps to LTCG_LandDed. Row 8 takes
        /// its key from the Tag in column 3 of that row, and every other row maps to LTCG_Land.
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
        /// Both split totals are blanked first, so each edit rebuilds them from zero rather than
        /// adding onto earlier sums.
        /// </summary>
        private void sprLTCGLand_Change(object sender, ChangeEventArgs e)
        {
            txtTotLTCGBF23July.Text = "";
            txtTotLTCGAF23July.Text = "";
            int intFirstCol = 4;
            // Columns 4 through the last non-empty column are processed. If NonEmptyColumnCount is
            // 4 or less, the loop is skipped and the combined total below becomes 0 from two blank
            // boxes.
            var intLastCol = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            // i is a member of the form, not a local, so it keeps its final value after the loop.
            i = intFirstCol;

            while (i <= intLastCol)
            {
                // Row 16 holds the column's date. If its text is not a date, row 10 keeps its
                // previous value and row 13 is added to neither total, though row 13 is still
                // recalculated.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    // On or after the fixed cutoff date literal, row 10 sums row 6 with rows 8 and
                    // 9; before it, row 7 takes the place of row 6.
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                    }
                    else
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                    }
                }

                sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                // Row 13 is the gain in row 11 less the row 12 deduction, set to 0 only when a
                // positive deduction exceeds the gain. Example: a gain of 40 with a deduction of
                // 50 gives 0, while a deduction of 30 gives 10. A loss of −20 with no deduction
                // stays −20.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                }

                // The same date test decides which of the two text boxes receives row 13.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        txtTotLTCGAF23July.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotLTCGAF23July.Text), sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                    else
                    {
                        txtTotLTCGBF23July.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotLTCGBF23July.Text), sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                }

                i = checked(i + 1);
            }

            // The combined total is the before box plus the after box; CalculateTotalCG then runs
            // with all three boxes filled.
            txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(txtTotLTCGAF23July.Text));
            CalculateTotalCG();
        }

        /// <summary>
        /// Same per-column pass as the LTCG land sheet, one row higher and with no date split. Row
        /// 9 sums rows 6 to 8, and row 10 is row 4 less row 9.
        /// </summary>
        private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
        {
            int intFirstCol = 4;
            var intLastCol = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
            i = intFirstCol;

            while (i <= intLastCol)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                // A positive deduction larger than the gain gives 0; otherwise the deduction is
                // subtracted. Example: sale 500 and cost 300 give 200. A deduction of 250 gives 0,
                // and a deduction of 150 gives 50.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0d & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
                }

                i = checked(i + 1);
            }

            // This sheet writes no total text boxes; CalculateTotalCG runs once every column has
            // been updated.
            CalculateTotalCG();
        }
    }
}
