/*
 * Event handlers for an ITR-2 entry form built on FarPoint spreadsheet grids. Cell edits recompute
 * per-asset capital gain rows and column totals. Advancing past a grid's last cell adds a row,
 * clicking a grid records it in the module-wide TPITRMod1.activeSpread field, and choosing a TDS
 * payer type recolours that row's cells. A shared detail grid, whose meaning is set by
 * ITRDetailsTag, is summed, copied into DataTables, and fed back into the salary or LTCG land grid
 * before that grid's own Change handler is called. While blnLoadFormITR is set, the handlers that
 * push figures into other grids skip their follow-on recalculation calls.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using FarPoint.Win.Spread;
using Application = Microsoft.Office.Interop.Word.Application;
using Path = System.IO.Path;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Treats each column from index 4 to the last non-empty column as one asset and recomputes
        /// its derived rows. Row 9 is the sum of rows 6 to 8, and row 10 is row 4 minus row 9. Row
        /// 12 is row 10 minus row 11, floored to 0 only when row 11 is positive and larger.
        /// Example: row 4 = 1000 and rows 6 to 8 = 200, 100, 50 give row 9 = 350 and row 10 = 650.
        /// Row 11 = 100 then gives row 12 = 550, while row 11 = 700 gives 0.
        /// </summary>
        private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
        {
            // If fewer than five columns are non-empty the loop body never runs. Blank cells read
            // as 0 through Conversion.Val.
            for (short i = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1), colNo = 4; colNo <= i; colNo = (short)unchecked(colNo + 1))
            {
                sprSTCGLand_Sheet1.Cells[9, colNo].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, colNo].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, colNo].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, colNo].Value));
                sprSTCGLand_Sheet1.Cells[10, colNo].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, colNo].Value));
                // A zero or negative row 11 always takes the subtraction branch. A negative row 11
                // therefore raises row 12 above row 10.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, colNo].Value)) > 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, colNo].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, colNo].Value)))
                {
                    sprSTCGLand_Sheet1.Cells[12, colNo].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, colNo].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, colNo].Value));
                }
            }

            // The per-column rows above are refreshed even during form load; only the form-wide
            // capital gain total is deferred.
            if (!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        private void TabControl1_Click(object sender, EventArgs e)
        {
            // Uses the tab index, not the page object, so SetSpreadWidth's case numbers must
            // follow the tab order.
            SetSpreadWidth((short)TabControl1.SelectedIndex);
        }

        /// <summary>
        /// Stretches the grids on the chosen tab to that tab page's width less 50 pixels. Tab
        /// indexes not listed leave every grid unchanged. Case numbers differ from the TabPage
        /// numbers, for example index 15 resizes grids on TabPage12.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        checked { sprUnlisted.Width = TabPage1.Width - 50; }
                        break;
                    }
                case 3:
                    {
                        checked { sprSalary.Width = TabPage4.Width - 50; }
                        break;
                    }
                case 8:
                    {
                        checked { sprOS2.Width = TabPage7.Width - 50; }
                        break;
                    }
                case 11:
                    {
                        checked { sprBfCfLosses.Width = TabPage9.Width - 50; }
                        break;
                    }
                case 15:
                    {
                        // The three TDS/TCS grids share one page, so all three get the same width.
                        checked { sprTDS26QB.Width = TabPage12.Width - 50; }

                        checked { sprTDS16A.Width = TabPage12.Width - 50; }

                        checked { sprTCS.Width = TabPage12.Width - 50; }

                        break;
                    }

                case 17:
                    {
                        // All ten foreign-asset schedule grids on TabPage18 are resized together
                        // whenever that tab is clicked.
                        checked { sprSchITR2FAA.Width = TabPage18.Width - 50; }

                        checked { sprSchITR2FA2.Width = TabPage18.Width - 50; }

                        checked { sprSchITR2FA3.Width = TabPage18.Width - 50; }

                        checked { sprSchITR2FA4.Width = TabPage18.Width - 50; }

                        checked { sprITR2SchFAB.Width = TabPage18.Width - 50; }

                        checked { sprITR2SchFAC.Width = TabPage18.Width - 50; }

                        checked { sprITR2SchFAD.Width = TabPage18.Width - 50; }

                        checked { sprITR2SchFAE.Width = TabPage18.Width - 50; }

                        checked { sprITR2SchFAF.Width = TabPage18.Width - 50; }

                        checked { sprITR2SchFAG.Width = TabPage18.Width - 50; }

                        break;
                    }

                case 18:
                    {
                        checked { sprPTI.Width = TabPage19.Width - 50; }

                        checked { sprImmovableAsset.Width = TabPage19.Width - 50; }

                        break;
                    }

                case 19:
                    {
                        checked { sprCG112A.Width = TabPage21.Width - 50; }

                        break;
                    }
                case 20:
                    {
                        checked { sprCG115AD.Width = TabPage22.Width - 50; }

                        break;
                    }
                case 21:
                    {
                        checked { sprVDA.Width = TabPage24.Width - 50; }

                        break;
                    }
            }
        }

        private void SaveITRDetails(string strSave)
        {
        }

        private void sprEIagri_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the last cell. Adding one row
            // lets data entry continue without a separate add-row command. Both locals refer to
            // the same SheetView.
            if (e.AdvanceNext)
            {
                SheetView expr_11 = sprEIagri_Sheet1;
                SheetView expr_12 = expr_11;
                expr_11.RowCount = checked(expr_12.RowCount + 1);
            }
        }

        private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
        {
            // Every MouseDown handler here overwrites this one shared field, so it always holds
            // the grid clicked most recently.
            TPITRMod1.activeSpread = sprEIagri;
        }

        private void sprEmtDTAA_Advance(object sender, AdvanceEventArgs e)
        {
            // Same row-append rule as the agricultural income grid, applied to the DTAA exemption
            // grid.
            if (e.AdvanceNext)
            {
                SheetView expr_11 = sprEmtDTAA_Sheet1;
                SheetView expr_12 = expr_11;
                expr_11.RowCount = checked(expr_12.RowCount + 1);
            }
        }

        private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Appends a row to the unlisted-share grid when entry advances past its end.
                SheetView expr_11 = sprUnlisted_Sheet1;
                SheetView expr_12 = expr_11;
                expr_11.RowCount = checked(expr_12.RowCount + 1);
            }
        }

        private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprUnlisted;
        }

        private void sprEmtDTAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Splits a combo choice of the form "code - text" into two cells: column 2 keeps the
            // part before the first hyphen and column 3 the part after it, both trimmed. Example:
            // "X - Y - Z" leaves "X" in column 2 and "Y" in column 3; anything after a second
            // hyphen is dropped. Text without a hyphen is left as chosen.
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string Source = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(Source, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(Source, "-")[1]);
            }
        }

        private void txtAMTJC_TextChanged(object sender, EventArgs e)
        {
            // Val reads only the leading number, so "12abc" gives 12 and an empty box gives 0.
            txtdeemedIncome.Text = Conversion.Val(txtAMTJC.Text).ToString();
        }

        private void sprTDS16A_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The comparison is binary and case-sensitive, so only the exact text matches. For "O
            // - Other PAN", columns 6 and 10 to 12 are greyed and columns 7 and 8 turn white; any
            // other choice reverses this. Only colours change here, and no cell is locked.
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

        private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Same colour swap as the 16A grid, keyed on the same exact text in column 0.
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
        /// Totals one column of the shared detail grid into txtITRDetails, with the column picked
        /// by ITRDetailsTag. Sal_89A and ESOP use column 2, LTCG_ImproveIndex uses column 3, and
        /// any other tag uses column 1. The sender and event arguments are never read, so
        /// btnITRDetails_Click can call this with nulls.
        /// </summary>
        private void sprITRDetails_Change(object sender, ChangeEventArgs e)
        {
            short intCol = 1;
            string strTag = ITRDetailsTag;
            if (Operators.CompareString(strTag, "Sal_89A", false) != 0)
            {
                if (Operators.CompareString(strTag, "ESOP", false) == 0)
                {
                    {
                        intCol = 2;
                    }
                }
                else if (Operators.CompareString(strTag, "LTCG_ImproveIndex", false) == 0)
                {
                    {
                        intCol = 3;
                    }
                }
            }
            else
            {
                intCol = 2;
            }

            // The running total is kept as text and reparsed on each row. Rows holding 100 and 250
            // give "350", and an empty grid leaves "0".
            txtITRDetails.Text = 0.ToString();
            for (short Z = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= Z; i = checked((short)unchecked(i + 1)))
                txtITRDetails.Text = (Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, intCol].Value))).ToString();
        }

        private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView expr_11 = sprITRDetails_Sheet1;
                SheetView expr_12 = expr_11;
                expr_11.RowCount = checked(expr_12.RowCount + 1);
            }
        }

        /// <summary>
        /// Hides the detail panel, refreshes its total, then copies the detail rows into the tag's
        /// DataTable. Each DataRow is stamped with TPITRMod1.intAssesseeNo, TPITRMod1.strAY and the
        /// fixed ITR type. A tag that matches no case only hides the panel and refreshes the total.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            switch (ITRDetailsTag)
            {
                case "Sal_89A":
                    {
                        // The table is cleared and rebuilt from the grid on every click, so
                        // deleted grid rows also disappear from dtSal_89A.
                        dtSal_89A.Clear();
                        // Salary column 8 is zeroed first so the sums below replace earlier values
                        // instead of adding to them on repeated clicks.
                        for (short i = checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1)), j = 0; j <= i; j = checked((short)unchecked(j + 1)))
                            sprSalary_Sheet1.Cells[j, 8].Value = (0);
                        for (short k = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), j = 0; j <= k; j = checked((short)unchecked(j + 1)))
                        {
                            DataRow dr = dtSal_89A.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[j, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[j, 1].Text;
                            dr["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value));
                            dr["ITRType"] = "ITR-2";
                            dtSal_89A.Rows.Add(dr);
                        }

                        for (short k = checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= k; i = checked((short)unchecked(i + 1)))
                        {
                            for (short l = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), j = 0; j <= l; j = checked((short)unchecked(j + 1)))
                            {
                                // Detail column 0 holds a 1-based salary row number. Example:
                                // detail rows (1, 5000), (1, 2000) and (2, 3000) put 7000 in
                                // salary row 0 and 3000 in row 1. Detail rows whose number matches
                                // no salary row add nothing.
                                if (checked(i + 1) == Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 0].Value)))
                                {
                                    sprSalary_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[j, 2].Value));
                                }
                            }
                        }

                        // Re-runs the salary grid's own calculation so figures derived from column
                        // 8 pick up the new amounts.
                        sprSalary_Change(null, null);

                        break;
                    }

                case "ESOP":
                    {
                        // ESOP details only rebuild dtESOP; no grid cell changes.
                        dtESOP.Clear();
                        for (short k = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= k; i = checked((short)unchecked(i + 1)))
                        {
                            DataRow dr = dtESOP.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 0].Value));
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
                            dr["ITRType"] = "ITR-2";
                            dtESOP.Rows.Add(dr);
                        }

                        break;
                    }

                case "LTCG_ImproveIndex":
                    {
                        // Scans every land column from 4 to ColumnCount - 1, not only non-empty
                        // ones. Detail column 0 holds the asset number, so asset 1 maps to column
                        // 4 and asset 2 to column 5. Column 1 is summed as charges and column 3 as
                        // gross amounts, and both sums restart at 0 for each column.
                        for (short k = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1)), colNo = 4; colNo <= k; colNo = checked((short)unchecked(colNo + 1)))
                        {
                            double dblTotalCharges = 0d;
                            double dblGrossAmt = 0d;
                            for (short l = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= l; i = checked((short)unchecked(i + 1)))
                            {
                                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[i, 0].Value, checked(colNo - 3), false)))
                                {
                                    dblTotalCharges += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 1].Value));
                                    dblGrossAmt += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 3].Value));
                                }
                            }

                            // Both row 22 and row 23 must hold parseable dates. Otherwise row 8 of
                            // that column keeps whatever it already had.
                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, colNo].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, colNo].Text))
                            {
                                // When the row 22 date falls before the fixed cutoff in this line
                                // and the row 23 date falls on or after it, row 8 takes the column
                                // 1 charges total. Every other date pair takes the column 3 gross
                                // total.
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, colNo].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, colNo].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                {
                                    sprLTCGLand_Sheet1.Cells[8, colNo].Value = dblTotalCharges;
                                }
                                else
                                {
                                    sprLTCGLand_Sheet1.Cells[8, colNo].Value = dblGrossAmt;
                                }
                            }
                        }

                        // Rebuilt after the grid update. Col1 holds the asset number, Col2 the
                        // charges, Col3 the text of column 2 and Col4 the gross amount.
                        dtLTCG_Improve.Clear();
                        for (short k = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= k; i = checked((short)unchecked(i + 1)))
                        {
                            DataRow dr = dtLTCG_Improve.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 0].Value));
                            dr["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 1].Value));
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 3].Value));
                            dr["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(dr);
                        }

                        // Recalculates the land grid after row 8 changes. Unlike the handlers in
                        // this file, it is called here whether or not blnLoadFormITR is set.
                        sprLTCGLand_Change(null, null);

                        break;
                    }
            }
        }

        private void sprDirector_Enter(object sender, EventArgs e)
        {
            // Focus enlarges the director grid through the module helper, and leaving it shrinks
            // it again.
            TPITRMod1.MaximiseSpread(sprDirector);
        }

        private void sprDirector_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDirector);
        }

        private void sprDirector_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDirector;
        }

        private void sprCG112A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView expr_11 = sprCG112A_Sheet1;
                SheetView expr_12 = expr_11;
                expr_11.RowCount = checked(expr_12.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds the Section 112A totals from scratch on every edit. Columns 6 to 14 are each
        /// summed over the non-empty rows, and column 14 is also split by the column 1 code "BE" or
        /// "AE". Every total is then rounded, and the balance and the two split totals are copied
        /// into the LTCG schedule grid.
        /// </summary>
        private void sprCG112A_Change(object sender, ChangeEventArgs e)
        {
            // Blanking the boxes makes Val read 0, so each change restarts the sums instead of
            // adding to old totals.
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";
            txtTot112ABef23July.Text = "";
            txtTot112AAft23July.Text = "";
            txtTot112A.Text = "";
            
            for (short Z = checked((short)(sprCG112A_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= Z; i = checked((short)unchecked(i + 1)))
            {
                txtSaleValue112A.Text = (Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 6].Value))).ToString();
                txtCostAcqWithoutIndx112A.Text = (Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 7].Value))).ToString();

                txtAcquisitionCost112A.Text = (Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 8].Value))).ToString();

                txtLTCGBeforelowerB1B2112A.Text = (Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 9].Value))).ToString();

                txtFMV112A.Text = (Conversion.Val(txtFMV112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 10].Value))).ToString();

                txtFairMktValueCapAst112A.Text = (Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 11].Value))).ToString();

                txtExpExclCnctTransfer112A.Text = (Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 12].Value))).ToString();
                txtDeductions112A.Text = (Conversion.Val(txtDeductions112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 13].Value))).ToString();
                txtBalance112A.Text = (Conversion.Val(txtBalance112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 14].Value))).ToString();
                
                // A row whose column 1 is neither "BE" nor "AE" still counts in txtBalance112A but
                // in neither split total.
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[i, 1].Value, "BE", false)))
                {
                    txtTot112ABef23July.Text = (Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 14].Value))).ToString();
                }
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[i, 1].Value, "AE", false)))
                {
                    txtTot112AAft23July.Text = (Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[i, 14].Value))).ToString();
                }
            }
            
            // Math.Round uses banker's rounding: 2.5 rounds to 2 and 3.5 to 4.
            txtSaleValue112A.Text = Math.Round(Conversion.Val(txtSaleValue112A.Text)).ToString();
            
            txtCostAcqWithoutIndx112A.Text = Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)).ToString();
            
            txtAcquisitionCost112A.Text = Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)).ToString();
            
            txtLTCGBeforelowerB1B2112A.Text = Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)).ToString();
            
            txtFMV112A.Text = Math.Round(Conversion.Val(txtFMV112A.Text)).ToString();
            
            txtFairMktValueCapAst112A.Text = Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)).ToString();
            
            txtExpExclCnctTransfer112A.Text = Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)).ToString();
            
            txtDeductions112A.Text = Math.Round(Conversion.Val(txtDeductions112A.Text)).ToString();
            
            txtBalance112A.Text = Math.Round(Conversion.Val(txtBalance112A.Text)).ToString();
            
            txtTot112ABef23July.Text = Math.Round(Conversion.Val(txtTot112ABef23July.Text)).ToString();
            
            txtTot112AAft23July.Text = Math.Round(Conversion.Val(txtTot112AAft23July.Text)).ToString();
            
            // The overall total adds the already-rounded split totals. Example: BE 1000.4 and AE
            // 500.6 round to 1000 and 501, giving 1501. Unsplit rows are left out of it, so it can
            // differ from txtBalance112A.
            txtTot112A.Text = (Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text)).ToString();

            // For Sch CG
            sprLTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtBalance112A.Text);
            // Rows 55 and 56 of column 4 take the BE and AE split totals, beside the overall
            // balance in row 53.
            sprLTCG_Sheet1.Cells[55, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
            sprLTCG_Sheet1.Cells[56, 4].Value = Conversion.Val(txtTot112AAft23July.Text);
            // During form load the LTCG schedule is not recalculated, although the three cells
            // above are still written.
            if (!blnLoadFormITR) sprLTCG_Change(null, null);
        }
    }
}
