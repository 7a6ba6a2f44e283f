/*
 * Totals capital gains from the short-term, long-term and land grids on the form and shows them on
 * the set-off grid sprCGSetOffLOsses_Sheet1. CalculateTotalCG reads computed cells of those sheets
 * plus buy-back amounts already held in fields. It stores bucket totals in form fields and the two
 * total text boxes. When ChkManual is checked, it also writes each bucket either as a loss in row
 * 0 or as income in column 2 of its own row. CGIntraSetoff instead fills the same grid from rows
 * saved in the CGSetoff table for the current assessee and year. The two methods write overlapping
 * cells, so whichever runs last decides what the grid shows.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DataTable = System.Data.DataTable;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Builds the bucket fields dblSTCG20, dblSTCG30, dblSTCGApp, dblSTCGDTAA, dblLTCGDTAA and
        /// dblLTCG125 from sheet cells. The buy-back fields dblSTCGBuyBackShare20,
        /// dblSTCGBuyBackShare30 and dblSTCGBuyBackShareApp are added but not computed here, so
        /// they must be set before this runs.
        /// </summary>
        private void CalculateTotalCG()
        {
            // Resetting first lets the land loop below accumulate from zero on every
            // recalculation; the two DTAA fields stay zero unless the manual branches assign them.
            dblSTCG30 = 0;
            dblSTCGApp = 0;
            dblSTCGDTAA = 0;
            dblLTCGDTAA = 0;
            dblSTCG20 = 0;
            dblLTCG125 = 0;
            // Adds row 12 of the land sheet from column 4 up to the last non-empty column. For
            // example, NonEmptyColumnCount 7 with values 100, -40 and 25 in columns 4 to 6 gives
            // 85; a count of 4 or less skips the loop.
            for (int i = 4, loopTo = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); i <= loopTo; i++)
                dblSTCGApp += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
            // The displayed short-term total is the land sum plus rows 9, 11, 12, 27, 44, 48, 49
            // and 54, minus row 53. It leaves out the buy-back fields, so it can differ from the
            // sum of the bucket fields below.
            txtTotalCGSTCG.Text = Conversions.ToString(dblSTCGApp + Conversion.Val(sprSTCG_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[12, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[49, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value));
            // dblSTCGApp keeps the land sum and adds rows 12, 44, 48, 52 and the buy-back amount.
            // Row 52 is counted here but not in the displayed total, and row 49 the other way
            // round.
            dblSTCGApp = dblSTCGApp + Conversion.Val(sprSTCG_Sheet1.Cells[12, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + dblSTCGBuyBackShareApp;
            // Rows 9, 11 and 50 form the 20 bucket and rows 27 and 51 the 30 bucket. Rows 50 and
            // 51 are not part of the displayed total.
            dblSTCG20 = Conversion.Val(sprSTCG_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[50, 4].Value) + dblSTCGBuyBackShare20;
            dblSTCG30 = Conversion.Val(sprSTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value) + dblSTCGBuyBackShare30;
            // In manual mode, row 0 holds losses by column (3, 4 and 5 for the three short-term
            // buckets, 6 for DTAA), and column 2 of rows 1 to 4 holds the matching gains. All of
            // them are blanked first so a bucket that flips from loss to gain leaves no stale
            // figure.
            if (ChkManual.Checked)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                // A bucket lands on one side only. For example, dblSTCG20 = -5000 writes 5000 to
                // row 0 column 3 and leaves row 1 column 2 blank, while 0 writes "0" to column 2.
                if (dblSTCG20 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-dblSTCG20);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(dblSTCG20);
                }

                if (dblSTCG30 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-dblSTCG30);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(dblSTCG30);
                }

                if (dblSTCGApp < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-dblSTCGApp);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(dblSTCGApp);
                }

                // The DTAA amount is sheet row 53, the same cell subtracted in the displayed
                // total.
                dblSTCGDTAA = Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value);
                if (dblSTCGDTAA < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-dblSTCGDTAA);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(dblSTCGDTAA);
                }

                // If DTAA is positive while the displayed short-term total parses to zero, every
                // short-term set-off cell is blanked again, undoing the writes above.
                if (dblSTCGDTAA > 0 & Conversion.Val(txtTotalCGSTCG.Text) == 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
            }

            var dblLTCGApp = 0.0;
            // Unlike the short-term loop, the bound is the full ColumnCount, so columns from 4
            // onward are read even when empty.
            for (int i = 4, loopTo1 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); i <= loopTo1; i++)
                dblLTCGApp += Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value);
            txtTotalLTCG.Text = Conversions.ToString(dblLTCGApp + Conversion.Val(sprLTCG_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[32, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[36, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[60, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[63, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[64, 4].Value));
            // dblLTCG125 is parsed back from the text just written, so it carries the subtraction
            // of row 63 and the addition of row 64.
            dblLTCG125 = Conversion.Val(txtTotalLTCG.Text);
            // Long-term layout: column 7 of row 0 or column 2 of row 5 takes the 12.5 bucket, and
            // column 8 of row 0 or column 2 of row 6 takes DTAA. All four cells are blanked first.
            if (ChkManual.Checked)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                if (dblLTCG125 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-dblLTCG125);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(dblLTCG125);
                }

                dblLTCGDTAA = Conversion.Val(sprLTCG_Sheet1.Cells[63, 4].Value);
                if (dblLTCGDTAA < 0d)
                {
                    // The DTAA cells are assigned as numbers through Value, while the other
                    // set-off cells receive text.
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value = -dblLTCGDTAA;
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value = dblLTCGDTAA;
                }

                // A positive DTAA with a zero long-term total blanks all four long-term cells
                // again.
                if (dblLTCGDTAA > 0 & Conversion.Val(txtTotalLTCG.Text) == 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
            }
        }

        /// <summary>
        /// Loads saved set-off figures for TPITRMod1.intAssesseeNo and TPITRMod1.strAY, placing
        /// each database row on the grid row chosen by its TypeOfCapital label.
        /// </summary>
        private void CGIntraSetoff()
        {
            int i;
            int j;
            string strTOC;
            short k = 0;
            DataTable dtbl;
            // The year goes through MySqlHelper.EscapeString inside quotes, and a null year
            // becomes empty text, so the query then matches rows with an empty AY.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
            dtbl = new System.Data.DataTable();
            dtbl = Connect.GetTable(TPITRMod1.strsql);
            strTOC = "";
            // Only rows 1 to 6, columns 3 to 8, are cleared. Row 0, rows 7 and 8, and columns 2
            // and 9 keep their contents unless a record overwrites them.
            for (i = 1; i <= 6; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
            }

            if (dtbl.Rows.Count > 0)
            {
                var loopTo = dtbl.Rows.Count - 1;
                for (j = 0; j <= loopTo; j++)
                {
                    // A null TypeOfCapital turns into empty text through ToString, and that
                    // matches no case below.
                    strTOC = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dtbl.Rows[j]["TypeOfCapital"].ToString()), "", dtbl.Rows[j]["TypeOfCapital"].ToString()));
                    // Records whose label names the 15% short-term rate or the 10% or 20%
                    // long-term rates are skipped entirely.
                    if (!(strTOC.Contains("Short Term Capital Gain @ 15 %") | strTOC.Contains("Long Term Capital Gain @ 10%") | strTOC.Contains("Long Term Capital Gain @20%")))
                    {
                        // A label must match a case exactly, including the trailing space in the
                        // last two, and k picks the grid row. No label maps to rows 4 or 6. An
                        // unmatched label keeps k from the previous record (0 for the first), so
                        // its figures overwrite that row.
                        switch (strTOC ?? "")
                        {
                            case "Loss to be set off":
                                {
                                    k = 0;
                                    break;
                                }

                            case "Short Term Capital Gain @ 20 %":
                                {
                                    k = 1;
                                    break;
                                }

                            case "Short Term Capital Gain @ 30 %":
                                {
                                    k = 2;
                                    break;
                                }

                            case "Short Term Capital Gain @ App.":
                                {
                                    k = 3;
                                    break;
                                }

                            case "Long Term Capital Gain @ 12.5 %":
                                {
                                    k = 5;
                                    break;
                                }

                            case "Total Loss set off ":
                                {
                                    k = 7;
                                    break;
                                }

                            case "Loss remaining after set off ":
                                {
                                    k = 8;
                                    break;
                                }
                        }

                        // Each matched record fills columns 2 to 5, 7 and 9 of its row, and
                        // columns 6 and 8 are not written. Val turns empty or non-numeric text
                        // into 0 and reads only a leading number, so "1200abc" becomes 1200.
                        sprCGSetOffLOsses_Sheet1.Cells[k, 2].Value = Conversion.Val(dtbl.Rows[j]["Income"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[k, 3].Value = Conversion.Val(dtbl.Rows[j]["STCG20"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[k, 4].Value = Conversion.Val(dtbl.Rows[j]["STCG30"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[k, 5].Value = Conversion.Val(dtbl.Rows[j]["STCGApp"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[k, 7].Value = Conversion.Val(dtbl.Rows[j]["LTCG125"].ToString());
                        sprCGSetOffLOsses_Sheet1.Cells[k, 9].Value = Conversion.Val(dtbl.Rows[j]["CGafterSetOff"].ToString());
                    }
                }
            }
        }
    }
}
