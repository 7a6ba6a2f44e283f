/*
 * Event handlers for an ITR-2 entry form built from FarPoint Spread grids, text boxes and pop-up
 * group boxes. Most handlers add a blank row when the user advances past the end of a grid, record
 * the clicked grid in the shared field TPITRMod1.activeSpread, or resize a grid on entry and exit.
 * The two land capital-gain grids recompute their derived rows column by column whenever a cell
 * changes. A details pop-up (grbITRDetails) is opened from row 8 of sprLTCGLand, and the tag
 * stored in ITRDetailsTag at that point decides which column is totalled and which table and grid
 * the confirm button writes back to. ITRDetailsTag must therefore be set before
 * sprITRDetails_Change or btnITRDetails_Click runs.
 */
using System;
using System.Linq;
using System.Data.OleDb;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only rows 12, 14 and 8 have an action; a button click on any other row does nothing. Row
        /// 8 is the row that btnITRDetails_Click later fills with summed improvement costs.
        /// </summary>
        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 12)
            {
                pnlLTCG1.Visible = true;
                pnlLTCG1.BringToFront();
                pnlLTCG1.Location = new Point(99, 94);
                pnlLTCG1.Size = new Size(400, 100);
            }
            else if (e.Row == 14)
            {
                grbLTCGBuyer.Visible = true;
                grbLTCGBuyer.BringToFront();
                grbLTCGBuyer.Location = new Point(99, 94);
                grbLTCGBuyer.Size = new Size(927, 144);
            }
            else if (e.Row == 8)
            {
                // Adding the group box to TabPage15 moves it into that page's control collection,
                // so it appears over the current tab before it is shown.
                TabPage15.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // The tag on column 3 of the clicked row is kept in ITRDetailsTag, and the change
                // and confirm handlers of the details pop-up branch on it.
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// When the user moves forward past the last cell, one blank row is appended so entry can
        /// continue. The other Advance handlers below do the same for their own grids.
        /// </summary>
        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSSI_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// TPITRMod1.activeSpread is shared state that holds the last grid the user pressed a mouse
        /// button on. Each MouseDown handler in this class only reassigns it to its own grid.
        /// </summary>
        private void sprsal171_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsal171;
        }

        private void sprsal172_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal172;
        }

        private void sprsal173_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal173;
        }

        private void sprsal171_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprsal171_Sheet1.RowCount += 1;
            }
        }

        private void sprsal172_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSal172_Sheet1.RowCount += 1;
            }
        }

        private void sprsal173_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSal173_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// On every edit of a row, column 9 becomes Val(column 7) + Val(column 8), for example 5000
        /// and 2500 give 7500. Empty or non-numeric cells count as 0 because Conversion.Val returns
        /// 0 for them.
        /// </summary>
        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// Enter and Leave come in pairs: entering the grid calls MaximiseSpread and leaving calls
        /// MinimisedSprad on the same grid.
        /// </summary>
        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprUnlisted);
        }

        private void sprEIagri_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprEIagri);
        }

        private void sprEIagri_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprEIagri);
        }

        private void sprSTCGBuyer_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCGBuyer;
        }

        private void sprlTCGBuyer_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprLTCGBuyer;
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        private void sprCGDeduction54_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54;
        }

        private void sprCGDeduction54B_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54B;
        }

        private void sprCGDeduction54F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54F;
        }

        private void sprCGDeduction115F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction115F;
        }

        /// <summary>
        /// Each column from 4 up to the last non-empty column is worked out on its own. Row 10 =
        /// rows 7+8+9, row 11 = row 4 − row 10, and row 13 is row 11 − row 12, or 0 when row 12 is
        /// positive and larger than row 11. For example, row 4 = 1,000,000 and rows 7–9 = 600,000,
        /// 100,000 and 50,000 give row 10 = 750,000 and row 11 = 250,000. Row 12 = 300,000 then
        /// gives row 13 = 0, while row 12 = 100,000 gives 150,000. The handler does not read its
        /// arguments, so callers can pass null.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            for (i = 4; i <= (short)(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1); i++)
            {
                sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                // Row 13 is forced to 0 only when row 12 is positive. When row 12 is zero or
                // negative, the else branch runs, so a negative row 11 is carried into row 13.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                }
            }
            // The capital-gain totals are recomputed only while blnLoadFormITR is false. While it
            // is set, changes update this grid alone.
            if (!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        /// <summary>
        /// Same calculation as sprLTCGLand_Change with the rows one higher. Row 9 = rows 6+7+8, row
        /// 10 = row 4 − row 9, and row 12 = row 10 − row 11 unless row 11 is positive and exceeds
        /// row 10, in which case it is 0.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            for (i = 4; i <= (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); i++)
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
            if (!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        /// <summary>
        /// The tab's position in TabControl1 is passed on, and SetSpreadWidth maps it to the grids
        /// on that page.
        /// </summary>
        private void TabControl1_Click(object sender, EventArgs e)
        {
            SetSpreadWidth((short)TabControl1.SelectedIndex);
        }

        /// <summary>
        /// The case values are tab positions, which do not line up with the TabPage numbers
        /// (position 8 is TabPage7, position 15 is TabPage12). Each listed case sets its grids to
        /// the page width minus 50 at the moment of the call. Positions that are not listed leave
        /// every width unchanged.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        sprUnlisted.Width = TabPage1.Width - 50;
                        break;
                    }
                // Salary
                case 3:
                    {
                        sprSalary.Width = TabPage4.Width - 50;
                        break;
                    }
                // OS2
                case 8:
                    {
                        sprOS2.Width = TabPage7.Width - 50;
                        break;
                    }
                // Loss
                case 11:
                    {
                        sprBfCfLosses.Width = TabPage9.Width - 50;
                        break;
                    }
                // TDS
                case 15:
                    {
                        sprTDS26QB.Width = TabPage12.Width - 50;
                        sprTDS16A.Width = TabPage12.Width - 50;
                        sprTCS.Width = TabPage12.Width - 50;
                        break;
                    }
                // Schedule FA
                case 17:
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
                // PTI & Other Asset details
                case 18:
                    {
                        sprPTI.Width = TabPage19.Width - 50;
                        sprImmovableAsset.Width = TabPage19.Width - 50;
                        break;
                    }
                // Schedule CG112A
                case 19:
                    {
                        sprCG112A.Width = TabPage21.Width - 50;
                        break;
                    }
                // Schedule CG115AD
                case 20:
                    {
                        sprCG115AD.Width = TabPage22.Width - 50;
                        break;
                    }
                // VDA
                case 21:
                    {
                        sprVDA.Width = TabPage24.Width - 50;
                        break;
                    }
            }
        }

        private void SaveITRDetails(string strSave)
        {
        }

        private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEIagri_Sheet1.RowCount += 1;
            }
        }

        private void sprEIagri_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEmtDTAA_Sheet1.RowCount += 1;
            }
        }

        private void sprEmtDTAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprOtherExemptDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprUnlisted_Sheet1.RowCount += 1;
            }
        }

        private void sprUnlisted_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprUnlisted;
        }

        /// <summary>
        /// If the chosen text in column 2 contains a hyphen, the trimmed part before the first
        /// hyphen stays in column 2 and the trimmed next part goes to column 3. For example, "ABC -
        /// XYZ" becomes "ABC" and "XYZ". Split cuts at every hyphen and only the first two pieces
        /// are used, so "A - B - C" leaves "B" in column 3 and drops "C".
        /// </summary>
        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string strEmpNameAndPAN = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strEmpNameAndPAN, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strEmpNameAndPAN, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// txtdeemedIncome always mirrors the numeric value of txtAMTJC. Conversion.Val keeps
        /// leading digits and gives 0 for text without them, so "12abc" shows 12 and "abc" shows 0.
        /// </summary>
        private void txtAMTJC_TextChanged(object sender, EventArgs e)
        {
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(txtAMTJC.Text));
        }

        /// <summary>
        /// The comparison is exact and case-sensitive. Selecting "O - Other PAN" greys columns 6
        /// and 10–12 and whitens columns 7–8, and any other choice reverses this. Only the back
        /// colours change; the cells' contents and editability are not touched here.
        /// </summary>
        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
            }
        }

        /// <summary>
        /// Same colour switching as sprTDS16A_ComboCloseUp, applied to the same column numbers of
        /// sprTDS26QB.
        /// </summary>
        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
            }
        }

        /// <summary>
        /// The column to total depends on ITRDetailsTag: 2 for "Sal_89A" or "ESOP", 3 for
        /// "LTCG_ImproveIndex", and 1 for any other tag. The text box is reset to 0 and then holds
        /// a running sum over the non-empty rows, re-read from its own text each step. For example,
        /// values 100 and 250 in the chosen column show "350".
        /// </summary>
        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 1;
            if (Operators.CompareString(ITRDetailsTag, "Sal_89A", false) == 0)
            {
                i = 2;
            }
            else if (Operators.CompareString(ITRDetailsTag, "ESOP", false) == 0)
            {
                i = 2;
            }
            else if (Operators.CompareString(ITRDetailsTag, "LTCG_ImproveIndex", false) == 0)
            {
                i = 3;
            }
            txtITRDetails.Text = Conversions.ToString(0);
            for (short j = 0; j <= (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); j++)
            {
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.Cells[j, i].Value));
            }
        }

        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRDetails_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Hides the pop-up, refreshes its total, then copies the details grid into the table
        /// matching ITRDetailsTag. An unrecognised tag only hides and refreshes. Each table is
        /// cleared first, so after a confirm it holds exactly the rows now in the details grid,
        /// tagged with TPITRMod1.intAssesseeNo, TPITRMod1.strAY and "ITR-2".
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            DataRow dr;
            if (Operators.CompareString(ITRDetailsTag, "LTCG_ImproveIndex", false) == 0)
            {
                // Loops to ColumnCount rather than the non-empty count, so row 8 of every column
                // from 4 onward is overwritten, with 0 where no detail row matches.
                for (short intCol = 4; intCol <= (short)(sprLTCGLand_Sheet1.ColumnCount - 1); intCol++)
                {
                    double mDouble = 0;
                    for (short intRow = 0; intRow <= (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); intRow++)
                    {
                        // Column 0 of a detail row is matched to LTCG column intCol − 3, so column
                        // 4 takes asset 1 and column 5 takes asset 2. For example, detail rows (1,
                        // …, 40000), (1, …, 10000) and (2, …, 5000) put 50000 in column 4 and 5000
                        // in column 5.
                        if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[intRow, 0].Value, (intCol - 3), false))
                        {
                            mDouble += Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 3].Value);
                        }
                    }
                    sprLTCGLand_Sheet1.Cells[8, intCol].Value = mDouble;
                }

                dtLTCG_Improve.Clear();
                for (short intRow = 0; intRow <= (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); intRow++)
                {
                    dr = dtLTCG_Improve.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = ITRDetailsTag;
                    dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 0].Value);
                    dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 1].Value);
                    dr["Col3"] = sprITRDetails_Sheet1.Cells[intRow, 2].Text;
                    dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 3].Value);
                    dr["ITRType"] = "ITR-2";
                    dtLTCG_Improve.Rows.Add(dr);
                }
                // Re-runs the land calculation so rows 10–13 reflect the new improvement costs in
                // row 8.
                sprLTCGLand_Change(null, null);
            }
            else if (Operators.CompareString(ITRDetailsTag, "ESOP", false) == 0)
            {
                // For ESOP only the table is rebuilt. No grid value is pushed back.
                dtESOP.Clear();
                for (short intRow = 0; intRow <= (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); intRow++)
                {
                    dr = dtESOP.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = ITRDetailsTag;
                    dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 0].Value);
                    dr["Col2"] = sprITRDetails_Sheet1.Cells[intRow, 1].Text;
                    dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 2].Value);
                    dr["ITRType"] = "ITR-2";
                    dtESOP.Rows.Add(dr);
                }
            }
            else if (Operators.CompareString(ITRDetailsTag, "Sal_89A", false) == 0)
            {
                dtSal_89A.Clear();
                // Column 8 of every non-empty salary row is zeroed before summing. Without this,
                // repeated confirms would keep adding to the old amounts, and rows with no
                // matching detail keep 0.
                for (short intRow = 0; intRow <= (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); intRow++)
                {
                    sprSalary_Sheet1.Cells[intRow, 8].Value = 0;
                }
                for (short intRow = 0; intRow <= (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); intRow++)
                {
                    dr = dtSal_89A.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = ITRDetailsTag;
                    dr["Col1"] = sprITRDetails_Sheet1.Cells[intRow, 0].Text;
                    dr["Col2"] = sprITRDetails_Sheet1.Cells[intRow, 1].Text;
                    dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intRow, 2].Value);
                    dr["ITRType"] = "ITR-2";
                    dtSal_89A.Rows.Add(dr);
                }
                for (short intRow = 0; intRow <= (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); intRow++)
                {
                    for (short intPRow = 0; intPRow <= (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); intPRow++)
                    {
                        // Detail column 0 holds a 1-based salary row number, hence intRow + 1. For
                        // example, detail rows (1, …, 20000) and (1, …, 5000) set salary row 0,
                        // column 8 to 25000.
                        if (intRow + 1 == Conversion.Val(sprITRDetails_Sheet1.Cells[intPRow, 0].Value))
                        {
                            sprSalary_Sheet1.Cells[intRow, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[intRow, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[intPRow, 2].Value);
                        }
                    }
                }
                // Recalculates the salary grid after column 8 has been rebuilt.
                sprSalary_Change(null, null);
            }
        }

        /// <summary>
        /// Director grid follows the same Enter/Leave resize pair and MouseDown recording as the
        /// other grids.
        /// </summary>
        private void sprDirector_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDirector);
        }

        private void sprDirector_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDirector);
        }

        private void sprDirector_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDirector;
        }

        /// <summary>
        /// A forward advance past the end of the 112A grid appends a blank row for further entries.
        /// </summary>
        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCG112A_Sheet1.RowCount += 1;
            }
        }
    }
}
