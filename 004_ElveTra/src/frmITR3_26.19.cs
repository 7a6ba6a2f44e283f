/*
 * Handles an income tax return form: importing a JSON file, drawing the tab headers, and
 * recalculating totals whenever text boxes or spreadsheet cells change. Values are read with
 * Conversion.Val, so blank or non-numeric text counts as zero, and results are written back as
 * text. Each write raises TextChanged on the target box, so one edit can run a chain of handlers:
 * total income, then balance after set-off, then gross total income. BPSetOff splits a business
 * loss between the set-off sheets and the income boxes, then runs sprCurrYearSetoff_Change to pass
 * the figures on. The detail helpers sum column 1 of a detail sheet into one cell of the STCG,
 * LTCG or profit and loss sheet.
 */
using System;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Timers;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private void PicImportXML_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            // Clears the auto-calculate flag before any form data is replaced, and this method
            // does not set it back.
            blnAutoCalculate = false;

            var f = new OpenFileDialog();

            f.DefaultExt = ".json";
            f.Filter = "json File (*.json)|*.json";
            if (f.ShowDialog() != DialogResult.Cancel)
            {
                // The order matters: the form is emptied, header details are filled with an empty
                // argument, and only then does the chosen file's data go in, so imported values
                // are not overwritten by the reset.
                ClearForm();
                FillITRDetails("");
                ImportFromJson(f.FileName);
                lblFillFrom.Text = "From Import json";
                // FromOle reads the integer as 0x00BBGGRR, so 0xFF0000 makes the label blue, not
                // red.
                lblFillFrom.ForeColor = ColorTranslator.FromOle(0xFF0000);
                Cursor = Cursors.Default;
            }
        }

        private void TabControl1_Click(object sender, EventArgs e)
        {
            // The cast to short is safe for any realistic tab count; only index 31 runs
            // validation, and every other tab adjusts spread column widths instead.
            short intTabIndex = (short)TabControl1.SelectedIndex;
            if (intTabIndex == 31) // preview tab selection validation error message showing
            {
                CheckJsonFileForValidation(0);
            }
            else
            {
                SetSpreadWidth(intTabIndex); // 0 width for unnecessary columns
            }
        }

        /// <summary>
        /// Owner-draw handler called once per tab. The selected tab is drawn bold and navy inside
        /// its bounds, while the others are drawn black at a fixed left inset.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            TabControl objSender = (TabControl)sender;
            var g = e.Graphics;
            string strTabtext = objSender.TabPages[e.Index].Text;
            int x;
            int y;

            // Get the size of the string in pixels based on this Font.
            var size = g.MeasureString(strTabtext, objSender.Font);
            x = e.Bounds.Left + 6;
            // Centers the text vertically: for a tab with Top 10, Height 20 and text height 13, y
            // = Round(10 + 3.5) = 14.
            y = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - size.Height) / 2f);
            var sf = new StringFormat();
            sf.Alignment = StringAlignment.Near;
            sf.LineAlignment = StringAlignment.Center;
            if (objSender.SelectedIndex == e.Index)
            {
                // Creates a bold copy of the control's font each time the selected tab is drawn;
                // the StringFormat centers the text vertically within e.Bounds.
                var newfont = new Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, newfont, Brushes.Navy, e.Bounds, new StringFormat(sf));
            }
            else
            {
                g.DrawString(strTabtext, this.Font, Brushes.Black, x, y);
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            // Total of the four section 57 amounts; any blank box counts as 0, so a partial entry
            // still gives a running sum.
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtOtherIncomeOthSource_TextChansged(object sender, EventArgs e)
        {
            // Race horse income cannot go below zero: a balance of -1200 is shown as 0. The
            // other-source total on the next line adds the unclamped balance.
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            txtOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text) + Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // A negative other-source income is stored as a positive amount in column 4 of row 0,
            // e.g. -5000 becomes 5000; otherwise the cell is set to 0.
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) < 0)
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text)); // Income chargable to Special Rate (If negative then SO in HP+BP+CG)

            else
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0d);
            // The same positive race horse balance feeds both set-off sheets (row 13 of current
            // year, row 12 of brought-forward); a zero or negative balance writes 0 to both.
            if (Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d) // Race horse income taxable at special rate
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text));
                sprSetoffBfLosses_Sheet1.Cells[12, 1].Text = Conversions.ToString(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Text = Conversions.ToString(0d);
                sprSetoffBfLosses_Sheet1.Cells[12, 1].Text = Conversions.ToString(0d);
            }
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            // Balance = receipts minus the section 57 deduction plus the two other amounts, e.g.
            // 10000 - 2000 + 500 + 0 = 8500.
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, ChangeEventArgs e)
        {
            int i;
            // Rows are shifted up by one: with 5 non-empty rows, i runs 0 to 3 and copies the last
            // column of rows 1 to 4 into column 1 of brought-forward rows 0 to 3.
            var loopTo = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2;
            for (i = 0; i <= loopTo; i++)
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
            // SubtractObject subtracts the two cell values late-bound. The difference is then
            // forced to 0 when the regime box reads exactly "Yes", a case-sensitive comparison.
            sprCurrYearSetoff_Sheet1.Cells[16, 2].Value = Operators.SubtractObject(sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, sprCurrYearSetoff_Sheet1.Cells[15, 2].Value); // New tax regime partial loss of special rate income can be set off with reg income and vice versa
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0) // New tax regime
                sprCurrYearSetoff_Sheet1.Cells[16, 2].Value = 0;
            // The current-year losses box is updated only when row 15 columns 2 to 4 add up to
            // more than zero; otherwise it keeps its earlier text.
            if (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 4].Value) > 0d)
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 4].Value));
        }

        /// <summary>
        /// Uses NetProfitLoss to choose between the loss and profit paths. Deemed profits come from
        /// schedule BP rows 106 and 113 (column 5), and overall profit from row 100.
        /// </summary>
        private void BPSetOff(double NetProfitLoss)
        {
            double dblDeemNetProfitSpecBus = Conversions.ToDouble(sprSchBP_Sheet1.Cells[106, 5].Value);
            double dblDeemNetProfitSpecfBus = Conversions.ToDouble(sprSchBP_Sheet1.Cells[113, 5].Value);
            // Both intCols and i are short. Rows 3 to 6 are reset to 0 from column 2 to the last
            // column before any set-off amounts are written.
            for (short intCols = (short)(sprBPSetOff_Sheet1.ColumnCount - 1), i = 2; i <= intCols; i++)
            {
                sprBPSetOff_Sheet1.Cells[3, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[4, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[5, i].Value = 0;
                sprBPSetOff_Sheet1.Cells[6, i].Value = 0;
            }

            // there is net loss
            if (NetProfitLoss < 0d)
            {
                // The loss is stored as a positive amount and used up in order: first against the
                // row 4 deemed profit, then the row 5 one. Example: loss 100000, row 4 deemed
                // 30000, row 5 deemed 90000 gives set-offs of 30000 and 70000, leaving 0.
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss); // Current year's loss from this head
                double dblLossBal = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = dblLossBal;
                if (dblDeemNetProfitSpecBus > 0d)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(dblDeemNetProfitSpecBus); // Deemed profit
                    if (dblLossBal >= dblDeemNetProfitSpecBus)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = dblDeemNetProfitSpecBus; // set off
                        dblLossBal -= dblDeemNetProfitSpecBus;
                    }
                    else // set off
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = dblLossBal; // set off
                        dblLossBal = 0d;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }

                // This second set-off is applied only if loss is left after the first; the deemed
                // profit is still shown in column 2 even when nothing is left to set against it.
                if (dblDeemNetProfitSpecfBus > 0d)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(dblDeemNetProfitSpecfBus); // Deemed profit
                    if (dblLossBal > 0d)
                    {
                        if (dblLossBal >= dblDeemNetProfitSpecfBus)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = dblDeemNetProfitSpecfBus; // set off
                            dblLossBal -= dblDeemNetProfitSpecfBus;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = dblLossBal; // set off
                            dblLossBal = 0d;
                        }
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }

                // Profits and Gains from any business other than specified & deemed profit business
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[100, 5].Value));
                // Current year's loss from speculative business
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0d)
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                // Current year's loss from specified business
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0d)
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                // Loss to be c/f to next year
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) > 0d)
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value);
            }

            // there is profit
            else
            {
                // Profit path: each business figure is floored at 0 for display, and the
                // speculative and specified amounts are copied into column 2 of rows 4 and 5.
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[100, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[106, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0d, 0, sprSchBP_Sheet1.Cells[113, 5].Value));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;
            }

            // The net total comes straight from schedule BP row 114 on both paths.
            txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value));

            // profit from business
            if (Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value) > 0d)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value);
            }

            // Speculative and specified income reach the current-year sheet only when positive;
            // zero or negative text writes 0.
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0d)
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            else
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0d;
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0d)
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            else
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0d;
            // Passes nulls because that handler reads neither argument; it runs last so the
            // current-year set-off sees the values written above.
            sprCurrYearSetoff_Change(null, null);
        }

        private void sprSchUD_Change(object sender, ChangeEventArgs e)
        {
            txtUD1.Text = "";
            TotAdjustAccTax115BACAmt.Text = "";
            txtUD2.Text = "";
            txtUD3.Text = "";
            txtUD4.Text = "";
            txtUD5.Text = "";
            txtUD6.Text = "";
            int row;
            // Each text box is cleared and then added to row by row, so every addition writes Text
            // again and raises TextChanged once per row.
            var loopTo = sprSchUD_Sheet1.NonEmptyRowCount - 1;
            for (row = 0; row <= loopTo; row++)
            {
                // Row 0 is skipped when working out column 4 but is still included in every column
                // total. For other rows, column 4 = col 1 - col 2 - col 3, e.g. 50000 - 10000 -
                // 5000 = 35000.
                if (row > 0)
                    sprSchUD_Sheet1.Cells[row, 4].Value = Conversion.Val(sprSchUD_Sheet1.Cells[row, 1].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[row, 2].Value) - Conversion.Val(sprSchUD_Sheet1.Cells[row, 3].Value);
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 1].Value));
                TotAdjustAccTax115BACAmt.Text = Conversions.ToString(Conversion.Val(TotAdjustAccTax115BACAmt.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 2].Value));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 3].Value));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 4].Value));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 5].Value));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 6].Value));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[row, 7].Value));
            }
        }

        private void sprSch10AA_Change(object sender, ChangeEventArgs e)
        {
            txtTotalSch10AA.Text = "";
            int intRow;
            var loopTo = sprSch10AA_Sheet1.NonEmptyRowCount - 1;
            // Adds column 1 over the non-empty rows, after clearing the box so earlier totals do
            // not carry over.
            for (intRow = 0; intRow <= loopTo; intRow++)
                txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[intRow, 1].Value));
        }

        private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
        {
            // Adds a row whenever the user advances forward past the end, so entry can go on
            // without a fixed row limit.
            if (e.AdvanceNext)
                sprBusinessActivity_Sheet1.RowCount += 1;
        }

        private void sprAOPDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprAOPDetails_Sheet1.RowCount += 1;
        }

        private void sprBusinessActivity_SubEditorClosed(object sender, SubEditorClosedEventArgs e)
        {
            // The cast throws if the sub-editor is not an FpSpread. A value is copied only when a
            // row is selected in the pop-up, the edit was in column 0, and the pop-up has data.
            var SPObj = (FpSpread)e.SubEditor;
            if (SPObj.ActiveSheet.SelectionCount > 0)
            {
                int col = e.Column;
                if (col == 0)
                {
                    if (SPObj.ActiveSheet.NonEmptyRowCount != 0)
                    {
                        // Column 3 of the chosen pop-up row goes into column 0 and column 2 into
                        // column 1, so the pop-up's column order differs from the target's.
                        sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = SPObj.ActiveSheet.Cells[SPObj.ActiveSheet.ActiveRowIndex, 3].Text;
                        sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = SPObj.ActiveSheet.Cells[SPObj.ActiveSheet.ActiveRowIndex, 2].Text;
                    }
                }
            }
        }

        private void TotalSTCGDetails(SheetView Spread, int DetailRow, int DetailCol)
        {
            ButtonCellType objSTCGDetails = new ButtonCellType();
            double dblSTCGAmt = 0d;
            int intRow;
            // Adds column 1 across the detail sheet's non-empty rows; blank cells count as 0.
            var loopTo = Spread.NonEmptyRowCount - 1;
            for (intRow = 0; intRow <= loopTo; intRow++)
                dblSTCGAmt += Conversion.Val(Spread.Cells[intRow, 1].Value);
            // When the sum is exactly zero, including entries that cancel out such as 1500 and
            // -1500, the button shows "Details" and the cell value is 0; otherwise the button
            // shows the total.
            if (dblSTCGAmt == 0d)
            {
                objSTCGDetails.Text = "Details";
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = objSTCGDetails;
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                objSTCGDetails.Text = Conversions.ToString(dblSTCGAmt);
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = objSTCGDetails;
                sprSTCG_Sheet1.Cells[DetailRow, DetailCol].Value = dblSTCGAmt;
            }

            // Capital gains totals are recalculated after each detail update so the summary stays
            // current.
            CalculateTotalCG();
        }

        private void TotalLTCGDetails(SheetView Spread, int DetailRow, int DetailCol)
        {
            ButtonCellType objLTCGDetails = new ButtonCellType();
            double dblLTCGAmt = 0d;
            int intRow;
            var loopTo = Spread.NonEmptyRowCount - 1;
            for (intRow = 0; intRow <= loopTo; intRow++)
                dblLTCGAmt += Conversion.Val(Spread.Cells[intRow, 1].Value);
            // Same logic as the STCG helper but writes to the LTCG sheet: a zero total shows
            // "Details", any other total is shown on the button.
            if (dblLTCGAmt == 0d)
            {
                objLTCGDetails.Text = "Details";
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = objLTCGDetails;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = 0;
            }
            else
            {
                objLTCGDetails.Text = Conversions.ToString(dblLTCGAmt);
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].CellType = objLTCGDetails;
                sprLTCG_Sheet1.Cells[DetailRow, DetailCol].Value = dblLTCGAmt;
            }

            CalculateTotalCG();
        }

        private void TotalPLDetails(SheetView Spread, int DetailRow, int DetailCol)
        {
            double dblPLAmt = 0d;
            int intRow;
            var loopTo = Spread.NonEmptyRowCount - 1;
            for (intRow = 0; intRow <= loopTo; intRow++)
                dblPLAmt += Conversion.Val(Spread.Cells[intRow, 1].Value);
            // Unlike the capital gains helpers, this writes the sum even when it is zero, sets no
            // button text and triggers no further recalculation.
            sprPLAccount_Sheet1.Cells[DetailRow, DetailCol].Value = dblPLAmt;
        }

        private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            // Capital gains income is short-term plus long-term with no floor, so a long-term loss
            // reduces the sum.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            // Other-source total includes special-rate income and the already clamped race horse
            // income.
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            // Negative head incomes are clamped to 0 in their own boxes before the total is
            // formed; salary is not clamped. Example: house property -20000 becomes 0 and adds
            // nothing.
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotalOtherSourceIncome.Text) < 0d, 0, Conversion.Val(txtTotalOtherSourceIncome.Text)));
            txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHPIncome.Text) < 0d, 0, Conversion.Val(txtHPIncome.Text)));
            txtBusinessIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBusinessIncome.Text) < 0d, 0, Conversion.Val(txtBusinessIncome.Text)));
            txtBTI4e.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBTI4e.Text) < 0d, 0, Conversion.Val(txtBTI4e.Text)));
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtBTI4e.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            // Current-year losses are set against the total with a floor of zero, e.g. 300000 -
            // 350000 gives 0.
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) < 0d)
                txtBalanceAftSetOff.Text = Conversions.ToString(0d);
            else
                txtBalanceAftSetOff.Text = Conversions.ToString((double)(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text)));
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            // Brought-forward losses are set off next, again floored at zero, to give gross total
            // income.
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0d)
                txtGrossTotalIncome.Text = Conversions.ToString(0d);
            else
                txtGrossTotalIncome.Text = Conversions.ToString((double)(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text)));
        }

        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
        }

        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            // Under the new regime this overwrites the shared module value, which stays at 400000
            // after this call.
            if (blnNewTaxRegime)
                TPITRMod1.dblExemptionSlab = 400000d;
            // Math.Round uses banker's rounding, so 2.5 becomes 2 before the cast to long.
            long lngTotIncome = (long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text));
            long lngSplIncome = (long)Math.Round(Conversion.Val(txtSplIncome.Text));
            // Unused exemption = slab minus the income that is not special. With slab 400000,
            // total 500000 and special 300000, the normal income is 200000, leaving 200000 unused.
            long lngSlabIncome = (long)Math.Round(TPITRMod1.dblExemptionSlab - (lngTotIncome - lngSplIncome));
            if (lngSlabIncome > 0L)
            {
                // Special income is reduced by the unused exemption, e.g. 300000 - 200000 =
                // 100000. With total 300000 and special 50000, the result is 50000 - 150000 =
                // -100000, and nothing here limits it to zero.
                txtSchSITotalIncome.Text = Conversions.ToString(lngSplIncome - lngSlabIncome);
            }
            else
            {
                // When regular income already uses the whole exemption, all special income stays
                // as it is.
                txtSchSITotalIncome.Text = Conversions.ToString(lngSplIncome);
            }
        }
    }
}
