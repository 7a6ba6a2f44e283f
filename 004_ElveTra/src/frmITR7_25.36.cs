/*
 * Recalculates and displays figures on an income tax return entry form. It works through
 * spreadsheet grids and text boxes: it loads saved capital gain set-off rows into a grid, keeps
 * running totals and derived cells up to date as the user edits, and opens a shared detail group
 * box for the grid cell whose button was clicked. Each button handler sets the shared field
 * ITRDetailsTag before calling ITRDetailsSheet. The text box handlers form a cascade: the box one
 * handler writes, such as txtT2STCG, txtt2TotIncNotPart7And11Abv, txtt2GrossIncome or
 * txtt2GrossTotalIncome, is the input of another handler here.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Fills the capital gain set-off grid from the CGSetoff rows stored for the current
        /// assessee and assessment year. It first blanks part of the grid, then maps each row's
        /// TypeOfCapital label to a fixed grid row and writes that row's amounts across the
        /// columns.
        /// </summary>
        private void CGIntraSetoff()
        {
            // Quotes in the year text are doubled and backslashes escaped so the value stays
            // inside its quoted SQL literal.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''") + "'";
            var dt = new DataTable();
            dt = (DataTable)Connect.GetTable(TPITRMod1.strsql);
            string TypeOfCapital = "";
            short RI = 0;
            var loopTo = 9;
            // Only grid rows 1 to 9 are blanked; row 0 and rows 10 onward keep their previous
            // contents until overwritten below.
            for (int row = 1; row <= loopTo; row++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 11].Text = "";
            }

            // With no stored rows the grid is left in its blanked state.
            if (dt.Rows.Count > 0)
            {
                for (short ii = 0, loopTo1 = (short)(dt.Rows.Count - 1); ii <= loopTo1; ii++)
                {
                    TypeOfCapital = Conversions.ToString(Interaction.IIf(Information.IsDBNull(dt.Rows[ii]["TypeOfCapital"].ToString()), "", dt.Rows[ii]["TypeOfCapital"].ToString()));
                    // Each label must match exactly, including trailing spaces such as in "Total
                    // Loss set off ", for example "Long Term Capital Gain @ 12.5 %" goes to grid
                    // row 7. Grid rows 5 and 9 are never targets, so they can hold fixed content
                    // between the short term and long term blocks.
                    switch (TypeOfCapital ?? "")
                    {
                        case "Loss to be set off":
                            {
                                RI = 0;
                                break;
                            }

                        case "Short Term Capital Gain @ 15 %":
                            {
                                RI = 1;
                                break;
                            }

                        case "Short Term Capital Gain @ 20 %":
                            {
                                RI = 2;
                                break;
                            }

                        case "Short Term Capital Gain @ 30 %":
                            {
                                RI = 3;
                                break;
                            }

                        case "Short Term Capital Gain @ App.":
                            {
                                RI = 4;
                                break;
                            }

                        case "Long Term Capital Gain @ 10%":
                            {
                                RI = 6;
                                break;
                            }

                        case "Long Term Capital Gain @ 12.5 %":
                            {
                                RI = 7;
                                break;
                            }

                        case "Long Term Capital Gain @20%":
                            {
                                RI = 8;
                                break;
                            }

                        case "Total Loss set off ":
                            {
                                RI = 10;
                                break;
                            }

                        case "Loss remaining after set off ":
                            {
                                RI = 11;
                                break;
                            }
                    }

                    // DBNull fields turn into an empty string through ToString, and Val of an
                    // empty string is 0, so missing amounts show as 0. Grid columns 7 and 11 are
                    // not written.
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 2].Value = Conversion.Val(dt.Rows[ii]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 3].Value = Conversion.Val(dt.Rows[ii]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 4].Value = Conversion.Val(dt.Rows[ii]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 5].Value = Conversion.Val(dt.Rows[ii]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 6].Value = Conversion.Val(dt.Rows[ii]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 8].Value = Conversion.Val(dt.Rows[ii]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 9].Value = Conversion.Val(dt.Rows[ii]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 10].Value = Conversion.Val(dt.Rows[ii]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[RI, 12].Value = Conversion.Val(dt.Rows[ii]["CGafterSetOff"].ToString());
                }
            }
        }

        /// <summary>
        /// Opens the detail group box for a clicked button in the long term land grid. The button's
        /// row chooses the detail tag: row 12 uses "LTCG_LandDed", row 8 reads the tag stored on
        /// its column 3 cell, and any other row uses "LTCG_Land".
        /// </summary>
        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Adding the group box to this tab page moves it from whichever tab held it before,
            // since a WinForms control has only one parent; BringToFront keeps it above the grid.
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

        /// <summary>
        /// A button whose cell tag is "LTCG_DTAA" shows the pnlLTCG9 panel at a fixed size and
        /// place instead of the detail group box. Any other tag is passed on through ITRDetailsTag,
        /// the same way as the other button handlers.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false)))
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(908, 213);
                pnlLTCG9.Location = new Point(6, 426);
            }
            else
            {
                TabPage21.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// Grows the grid by one row when the user advances forward past its edge, so entries can
        /// go on without a fixed row limit. Backward advances leave the row count unchanged. The
        /// three handlers below do the same for their own grids.
        /// </summary>
        private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView loopVar1 = sprCGDeduction54D_Sheet1;
                loopVar1.RowCount += 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView loopVar1 = sprCGDeduction54EC_Sheet1;
                loopVar1.RowCount += 1;
            }
        }

        private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView loopVar1 = sprCGDeduction54G_Sheet1;
                loopVar1.RowCount += 1;
            }
        }

        private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView loopVar1 = sprCGDeduction54GA_Sheet1;
                loopVar1.RowCount += 1;
            }
        }

        /// <summary>
        /// Same flow as the other button handlers, but the group box is moved onto TabPage16 and
        /// the tag comes from the clicked balance sheet cell.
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
        /// Same flow, with the group box placed on TabPage20 for the business and profession grid.
        /// </summary>
        private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage20.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Mirrors the closing balance total into cell row 2, column 6 of the balance sheet grid;
        /// text that is not a number gives 0.
        /// </summary>
        private void txtTotClosingBlc_TextChanged(object sender, EventArgs e)
        {
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = Conversion.Val(txtTotClosingBlc.Text);
        }

        /// <summary>
        /// Recomputes the derived column and the column totals of the A2 grid after any cell edit.
        /// </summary>
        private void sprSchjA2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The totals must be reset to 0 first because the loop accumulates each one by reading
            // back the text box's own current text.
            txtA2TotOpeningBlc.Text = Conversions.ToString(0);
            txtA2TotLoanBorrow.Text = Conversions.ToString(0);
            txtA2TotAppliedPY.Text = Conversions.ToString(0);
            txtA2TotRepayment.Text = Conversions.ToString(0);
            txtA2TotClosingBlc.Text = Conversions.ToString(0);
            txtA2TotInvestment_11_5.Text = Conversions.ToString(0);
            // Only the rows up to NonEmptyRowCount are visited, so empty rows past the last filled
            // row add nothing.
            for (short row = 0, loopTo = (short)(sprSchjA2_Sheet1.NonEmptyRowCount - 1); row <= loopTo; row++)
            {
                // Column 6 is column 0 plus column 1 minus column 5, floored at zero. For example
                // 100 + 50 - 30 gives 120, while 100 + 50 - 200 gives -50 and is stored as 0.
                if (Conversion.Val(sprSchjA2_Sheet1.Cells[row, 0].Value) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 1].Value) - Conversion.Val(sprSchjA2_Sheet1.Cells[row, 5].Value) < 0d)
                {
                    sprSchjA2_Sheet1.Cells[row, 6].Value = 0;
                }
                else
                {
                    sprSchjA2_Sheet1.Cells[row, 6].Value = Conversion.Val(sprSchjA2_Sheet1.Cells[row, 0].Value) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 1].Value) - Conversion.Val(sprSchjA2_Sheet1.Cells[row, 5].Value);
                }

                // Columns 0, 1, 2, 3, 5 and 6 are totalled; column 4 has no total box.
                txtA2TotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotOpeningBlc.Text) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 0].Value));
                txtA2TotLoanBorrow.Text = Conversions.ToString(Conversion.Val(txtA2TotLoanBorrow.Text) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 1].Value));
                txtA2TotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtA2TotAppliedPY.Text) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 2].Value));
                txtA2TotRepayment.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 3].Value));
                txtA2TotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotClosingBlc.Text) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 5].Value));
                txtA2TotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtA2TotInvestment_11_5.Text) + Conversion.Val(sprSchjA2_Sheet1.Cells[row, 6].Value));
            }

            // Copies the repayment total into the loan repayment box used elsewhere on the form.
            txtRepaymentOfLoan.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text));
        }

        private void txtCorpusDonationUS80G_TextChanged(object sender, EventArgs e)
        {
            // Voluntary corpus is the sum of corpus donations under 80G and other corpus
            // donations.
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void txtT2STCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Short term gain is the sum of the 15%, 20%, 30%, DTAA and applicable rate boxes,
            // floored at zero. For example 1000 and -3000 give -2000, which is shown as 0.
            txtT2STCG.Text = Conversions.ToString(Conversion.Val(txtT2STCG15Per.Text) + Conversion.Val(txtT2STCG30Per.Text) + Conversion.Val(txtT2STCGDTAA.Text) + Conversion.Val(txtT2STCGApp.Text) + Conversion.Val(txtT2STCG20Per.Text));
            if (Conversion.Val(txtT2STCG.Text) < 0d)
            {
                txtT2STCG.Text = Conversions.ToString(0);
            }
        }

        private void txtTISTCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Same sum and zero floor as the box above, for the other set of short term boxes,
            // written to txtShortTerm.
            txtShortTerm.Text = Conversions.ToString(Conversion.Val(txtTISTCG15Per.Text) + Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtTISTCGDTAA.Text) + Conversion.Val(txtTISTCGApp.Text) + Conversion.Val(txtTISTCG20Per.Text));
            if (Conversion.Val(txtShortTerm.Text) < 0d)
            {
                txtShortTerm.Text = Conversions.ToString(0);
            }
        }

        private void txtTILTCG10Per_TextChanged(object sender, EventArgs e)
        {
            // Long term gain is the sum of the 10%, 12.5%, 20% and DTAA boxes, floored at zero.
            txtLongTerm.Text = Conversions.ToString(Conversion.Val(txtTILTCG10Per.Text) + Conversion.Val(txtTILTCG20Per.Text) + Conversion.Val(txtTILTCGDTAA.Text) + Conversion.Val(txtTILTCG125Per.Text));
            if (Conversion.Val(txtLongTerm.Text) < 0d)
            {
                txtLongTerm.Text = Conversions.ToString(0);
            }
        }

        private void txtT2LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            // Same long term sum and floor, written to txtT2LTCG.
            txtT2LTCG.Text = Conversions.ToString(Conversion.Val(txtT2LTCG10Per.Text) + Conversion.Val(txtT2LTCG20Per.Text) + Conversion.Val(txtT2LTCGDTAA.Text) + Conversion.Val(txtT2LTCG125Per.Text));
            if (Conversion.Val(txtT2LTCG.Text) < 0d)
            {
                txtT2LTCG.Text = Conversions.ToString(0);
            }
        }

        private void txtT2STCG_TextChanged(object sender, EventArgs e)
        {
            // Total capital gain is short term plus long term, floored at zero; since each part is
            // already floored, the floor only changes the result when a part box holds a negative
            // typed value.
            txtT2CG.Text = Conversions.ToString(Conversion.Val(txtT2STCG.Text) + Conversion.Val(txtT2LTCG.Text));
            if (Conversion.Val(txtT2CG.Text) < 0d)
            {
                txtT2CG.Text = Conversions.ToString(0);
            }
        }

        private void txtBt2IncomeFromHP_TextChanged(object sender, EventArgs e)
        {
            // Adds house property, business, capital gain and other sources income into the total
            // that feeds the gross income box.
            txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(Conversion.Val(txtBt2IncomeFromHP.Text) + Conversion.Val(txtt2ProfBusGain.Text) + Conversion.Val(txtPartB2CGe.Text) + Conversion.Val(txtT2OS.Text));
        }

        private void txtt2TotIncNotPart7And11Abv_TextChanged(object sender, EventArgs e)
        {
            // Gross income adds voluntary contributions and the income under 113, and subtracts
            // the incomes under 13A and 13B.
            txtt2GrossIncome.Text = Conversions.ToString(Conversion.Val(txtt2VoluntaryContributions.Text) + Conversion.Val(txtt2TotIncNotPart7And11Abv.Text) - Conversion.Val(txtIncChrgbleUS13A.Text) - Conversion.Val(txtIncChrgbleUS13B.Text) + Conversion.Val(txtIncChagbleUS113.Text));
        }

        private void txtt2GrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross total income is gross income less the current year loss; no floor is applied
            // here.
            txtt2GrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossIncome.Text) - Conversion.Val(txtt2CurrentYearLoss.Text));
        }

        private void txtt2GrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Aggregate income is gross total income minus special rate income plus net
            // agricultural income, kept only when it exceeds 250000. For example 300000 - 20000 +
            // 0 = 280000 is shown, while 240000 gives 0.
            if (Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 250000d)
            {
                txtt2AggregateIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text));
            }
            else
            {
                txtt2AggregateIncome.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Recomputes the total of column 3 of the JB grid, reset to 0 first because it accumulates
        /// through the text box. Each row's amount is also added to one of three local sums chosen
        /// by the code in column 0: "(CO80G)", "(COOT)" or anything else.
        /// </summary>
        private void sprschJB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchJBTot.Text = Conversions.ToString(0);
            double totCO80G = 0d;
            double totCOOth = 0d;
            double totCOOT = 0d;
            for (short row = 0, loopTo = (short)(sprschJB_Sheet1.NonEmptyRowCount - 1); row <= loopTo; row++)
            {
                txtSchJBTot.Text = Conversions.ToString(Conversion.Val(txtSchJBTot.Text) + Conversion.Val(((FarPoint.Win.Spread.SheetView)sprschJB_Sheet1).Cells[row, 3].Value));

                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprschJB_Sheet1.Cells[row, 0].Value, "(CO80G)", false)))
                {
                    totCO80G += Conversion.Val(((FarPoint.Win.Spread.SheetView)sprschJB_Sheet1).Cells[row, 3].Value);
                }
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprschJB_Sheet1.Cells[row, 0].Value, "(COOT)", false)))
                {
                    totCOOT += Conversion.Val(((FarPoint.Win.Spread.SheetView)sprschJB_Sheet1).Cells[row, 3].Value);
                }
                else
                {
                    totCOOth += Conversion.Val(((FarPoint.Win.Spread.SheetView)sprschJB_Sheet1).Cells[row, 3].Value);
                }
            }
        }

        private void txtTotInvestment_11_5_Other_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
