/*
 * Recomputes derived cells of several FarPoint spreadsheets on the form. BPSetOff takes a net
 * business result and sets a loss against speculative profit first, then specified profit, both
 * read from sprSchBP. It copies the results into text boxes and into sprCurrYearSetoff, and the
 * text boxes it fills are read back at its end to set the sprCurrYearSetoff rows. The two Change
 * handlers rerun a fixed column-by-column formula over sprDPM and sprDOA after any edit, can call
 * a per-column helper, and both finish with Cal_DEP_DCG. Every cell is read through
 * Conversion.Val, so a blank cell counts as 0.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {

        /// <summary>
        /// The sign of NetProfitLoss picks the branch: zero or below takes the loss path, above
        /// zero the profit path. The inputs are sprSchBP rows 110, 116 and 123 in column 5. In
        /// sprBPSetOff, column 3 holds amounts set off and column 2 holds the profits they are set
        /// against.
        /// </summary>
        private void BPSetOff(double NetProfitLoss)
        {
            double speculativeProfit = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
            double specifiedProfit = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
            if (NetProfitLoss <= 0.0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
                // lossLeft is the positive loss not yet absorbed, and it shrinks as each profit
                // takes part of it. Example: a loss of 100 with speculative 30 and specified 50
                // gives set-offs of 30 and 50 and leaves 20.
                double lossLeft = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = lossLeft;
                if (speculativeProfit > 0.0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(speculativeProfit);
                    // Speculative profit is used first, and the set-off is the smaller of the loss
                    // and the profit.
                    if (lossLeft >= speculativeProfit)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = speculativeProfit;
                        lossLeft -= speculativeProfit;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = lossLeft;
                        lossLeft = 0.0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }
                if (specifiedProfit > 0.0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(specifiedProfit);
                    // Specified profit only sees what speculative profit left. If nothing is left,
                    // its set-off cell is blanked while its profit cell stays filled.
                    if (lossLeft > 0.0)
                    {
                        if (lossLeft >= specifiedProfit)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = specifiedProfit;
                            lossLeft -= specifiedProfit;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = lossLeft;
                            lossLeft = 0.0;
                        }
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }
                // The business figure shown is row 110 floored at 0, so a loss shows as 0 here and
                // is reported through txtBPLoss instead.
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0.0, 0, sprSchBP_Sheet1.Cells[110, 5].Value));
                // Column 4 of rows 4 and 5 is read here but not written by this method. A text box
                // is only updated when that cell is positive; otherwise it keeps its current text,
                // which the sprCurrYearSetoff steps at the end then read.
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0.0)
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0.0)
                {
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }

                // Row 8 column 3 is also read without being written here. When it is positive it
                // becomes the displayed business loss and the current-year business row is set to
                // 0.
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0.0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                    txtBPLoss.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value));
                }
                else
                {
                    txtBPLoss.Text = Conversions.ToString(0);
                }
            }
            else
            {
                // Profit path: no loss is carried, so the loss cell is blanked. Each profit is
                // shown floored at 0 and echoed into column 2 of the set-off sheet.
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0.0, 0, sprSchBP_Sheet1.Cells[110, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0, 0, sprSchBP_Sheet1.Cells[116, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0, 0, sprSchBP_Sheet1.Cells[123, 5].Value));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpeculativeBusiness.Text));
                sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpecifiedBusiness.Text));
                // Row 110 can still be negative while NetProfitLoss is positive, since the two are
                // read separately. The sign of row 110 alone decides whether it goes to the
                // current-year sheet or to txtBPLoss as a positive loss.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) > 0.0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
                    txtBPLoss.Text = Conversions.ToString(0);
                }
                else
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                    txtBPLoss.Text = Conversions.ToString(-Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value));
                }
            }

            // The net total adds row 110 as it is, with speculative and specified profit each
            // floored at 0. Example: -40, 30 and -5 give -40 + 30 + 0 = -10.
            txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))));
            // Current-year rows 2 and 3 take the text box value when it is positive and 0
            // otherwise; on the zero path both Text and Value are set.
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            }

            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
            }
        }

        /// <summary>
        /// Any edit recomputes columns 1 to 4 of sprDPM in full, not just the edited cell, and
        /// Cal_DEP_DCG is called once after all four columns.
        /// </summary>
        private void sprDPM_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double deduction;
            short i = 1;
            do
            {
                // deduction is reset for each column, so a value from the previous column never
                // reaches row 20.
                deduction = 0.0;
                // Row 2 is row 0 plus row 1. Row 5 is row 2 plus row 3 minus row 4, floored at 0.
                sprDPM_Sheet1.Cells[2, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, i].Value);
                sprDPM_Sheet1.Cells[5, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) < 0.0)
                {
                    sprDPM_Sheet1.Cells[5, i].Value = 0;
                }

                // excess is how far row 4 overshoots rows 2 and 3 together, the part that row 5's
                // floor hid. Row 8 is row 6 minus row 7, reduced by excess when excess is
                // positive, and is 0 when row 6 is below row 7. Example: row 6 of 100, row 7 of 30
                // and excess of 20 give row 8 of 50.
                double excess = Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value);
                sprDPM_Sheet1.Cells[8, i].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) < 0.0, 0, excess > 0.0 ? Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) - excess : Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value));
                // When row 8 ends up non-positive, it is stored as 0 and deduction becomes row 7
                // minus row 6 instead; with row 6 of 20 and row 7 of 50 that is 30.
                if (Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) > 0.0)
                {
                    deduction = Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value);
                }
                else
                {
                    sprDPM_Sheet1.Cells[8, i].Value = 0;
                    deduction = Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value);
                }

                // The helper gets the active column, not i, and sits inside the loop, so one edit
                // can call it up to four times. In each pass it runs after row 8 and before the
                // row 14 to 20 steps.
                if (chkAutoCalculatrDEM.Checked & sprDPM_Sheet1.ActiveColumnIndex > 0)
                {
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
                }

                // Row 14 sums rows 9 to 13, and row 16 is row 14 less row 15.
                sprDPM_Sheet1.Cells[14, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[13, i].Value);
                sprDPM_Sheet1.Cells[16, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[15, i].Value);
                // A nonzero row 19 forces row 20 to 0. Otherwise row 20 is floored at 0 and is row
                // 5 minus row 14, then either plus row 8 or minus deduction. Example: row 5 of
                // 200, row 8 of 0, deduction of 30 and row 14 of 40 give 130.
                if (Conversion.Val(sprDPM_Sheet1.Cells[19, i].Value) == 0.0)
                {
                    if (Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) == 0.0)
                    {
                        sprDPM_Sheet1.Cells[20, i].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - deduction - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value) < 0.0, 0, Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - deduction - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value));
                    }
                    else
                    {
                        sprDPM_Sheet1.Cells[20, i].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value) < 0.0, 0, Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, i].Value));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[20, i].Value = 0;
                }

                i++;
            } while (i <= 4);
            Cal_DEP_DCG();
        }

        /// <summary>
        /// Same shape as the sprDPM handler, but over columns 2 to 7 with other row numbers. Column
        /// 1 is handled only after the loop.
        /// </summary>
        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double excess;
            short i = 2;
            do
            {
                // Row 3 is row 0 plus row 1 minus row 2, floored at 0. excess is the part of row 2
                // beyond rows 0 and 1 together.
                sprDOA_Sheet1.Cells[3, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) < 0.0)
                {
                    sprDOA_Sheet1.Cells[3, i].Value = 0;
                }

                excess = Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value);
                // Row 6 is row 4 minus row 5, less excess when excess is positive, and any
                // negative result is stored as 0. Example: 100, 30 and excess 20 give 50; an
                // excess of 90 gives -20, stored as 0.
                sprDOA_Sheet1.Cells[6, i].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) < 0.0, 0, excess > 0.0 ? Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - excess : Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value));
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) < 0.0)
                {
                    sprDOA_Sheet1.Cells[6, i].Value = 0;
                }

                // The gate checks the active column, but the helper receives e.Column, the edited
                // column. It runs on every one of the six passes.
                if (chkAutoCalculatrDEM.Checked & sprDOA_Sheet1.ActiveColumnIndex > 0)
                {
                    DOACalculation(e.Column);
                }

                // Row 9 is row 7 plus row 8, and row 11 is row 9 less row 10.
                sprDOA_Sheet1.Cells[9, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, i].Value);
                sprDOA_Sheet1.Cells[11, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, i].Value);
                // A nonzero row 14 sets row 15 to 0. When row 6 is 0, row 4 minus row 5 is used
                // directly even if negative: rows 3, 4, 5 and 9 of 100, 10, 30 and 20 give 60.
                if (Conversion.Val(sprDOA_Sheet1.Cells[14, i].Value) == 0.0)
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) == 0.0)
                    {
                        sprDOA_Sheet1.Cells[15, i].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0.0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value));
                    }
                    else
                    {
                        sprDOA_Sheet1.Cells[15, i].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0.0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, i].Value = 0;
                }

                i++;
            } while (i <= 7);
            // Column 1 of row 15 copies row 0 of the same column; the loop never touches column 1.
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }

    }
}
