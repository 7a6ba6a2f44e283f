/*
 * Keeps the derived totals of an income-tax return form in step with its FarPoint spreadsheet
 * grids and text boxes. Sheet Change handlers reset a total, walk rows 0 through NonEmptyRowCount
 * - 1, and rebuild sums in text boxes or in computed cells. TextChanged handlers recombine
 * text-box values into further boxes, forming chains such as gross salary to net salary to salary
 * income. The three salary sub-sheets feed columns 2, 4 and 6 of the salary sheet by 1-based row
 * number; they are shown through group boxes opened from salary-sheet buttons and applied when
 * their close buttons are pressed. Advance handlers add a row to their grid on forward advance.
 * Most arithmetic goes through VB Val, so blank or non-numeric text counts as zero.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds the exempt-income total from five boxes whenever the other-exempt box changes.
        /// Val reads only the leading number, so blank text adds 0 and "1,000" adds 1. Edits to the
        /// other four boxes do not rerun this sum through this handler.
        /// </summary>
        private void txtOtherExemptIncome_TextChanged(object sender, EventArgs e)
        {
            txtISchEITotal.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtInterestExmptIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtGrossAgri.Text) + Microsoft.VisualBasic.Conversion.Val(txtOtherExemptIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtExemptPass.Text) + Microsoft.VisualBasic.Conversion.Val(txtExemptDTAA.Text));
        }

        /// <summary>
        /// Rebuilds three running totals from columns 2, 3 and 4 of the income sheet. Each box is
        /// cleared first so its sum starts from Val("") = 0, and each row then adds its raw cell
        /// value through VB late-bound addition. For example, rows with column 2 values 1000 and
        /// 500 leave txtSITotInc at "1500".
        /// </summary>
        private void sprIncChargebleIT3_Change(object sender, ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSITotInc.Text = "";
            txtSITAXTotal.Text = "";
            {
                var withBlock = this.sprIncChargebleIT3_Sheet1;
                int loopTo = withBlock.NonEmptyRowCount - 1;
                for (int intRow = 0; intRow <= loopTo; intRow++)
                {
                    txtSITotInc.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject((Microsoft.VisualBasic.Conversion.Val(txtSITotInc.Text)), withBlock.Cells[intRow, 2].Value));
                    txtSchdSITotal.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject((Microsoft.VisualBasic.Conversion.Val(txtSchdSITotal.Text)), withBlock.Cells[intRow, 3].Value));
                    txtSITAXTotal.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject((Microsoft.VisualBasic.Conversion.Val(txtSITAXTotal.Text)), withBlock.Cells[intRow, 4].Value));
                }
            }

            // Called directly once all rows are summed, so the special-rate boxes copy the
            // finished income and tax totals. Within a row, the tax box is updated after
            // txtSchdSITotal, so any copy taken when txtSchdSITotal changes mid-loop would see a
            // tax total one row behind.
            txtSchdSITotal_TextChanged(null, null);
        }

        /// <summary>
        /// Copies the income and tax totals, not txtSchdSITotal itself, into the special-rate
        /// boxes.
        /// </summary>
        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            txtSplIncome.Text = txtSITotInc.Text;
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        /// <summary>
        /// Sums column 4 of every row into the total advance tax. When blnAutoCalculate is set, it
        /// then splits the same column between two boxes according to the label in column 0.
        /// </summary>
        private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            {
                var withBlock = this.sprAdvanceTax_Sheet1;
                int loopTo = withBlock.NonEmptyRowCount - 1;
                for (int intRow = 0; intRow <= loopTo; intRow++)
                    txtTotalAdvanceTax.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 4].Value)));
            }

            // The split is skipped when blnAutoCalculate is false, leaving both paid boxes with
            // whatever they held before.
            if (blnAutoCalculate)
            {
                // Both boxes restart at "0" so that a repeated change does not add onto earlier
                // sums.
                txtAdvTaxPaid.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
                txtSATaxPaid.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
                {
                    var withBlock1 = this.sprAdvanceTax_Sheet1;
                    int loopTo1 = withBlock1.NonEmptyRowCount - 1;
                    for (int intRow = 0; intRow <= loopTo1; intRow++)
                    {
                        // This is a binary, case-sensitive match: only the exact text "Advance
                        // Tax" goes to the advance-tax box. Every other label, including a blank
                        // one, is counted in txtSATaxPaid. For example, rows ("Advance Tax",
                        // 10000) and (any other label, 2500) give 10000 and 2500.
                        if (Operators.CompareString(withBlock1.Cells[intRow, 0].Text, "Advance Tax", false) == 0)
                            txtAdvTaxPaid.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 4].Value)));
                        else
                            txtSATaxPaid.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 4].Value)));
                    }
                }
            }
        }

        /// <summary>
        /// Totals columns 7 and 8 of each TCS row, and recomputes column 10 of that row from its
        /// column 0 label.
        /// </summary>
        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            {
                var withBlock = this.sprTCS_Sheet1;
                int loopTo = withBlock.NonEmptyRowCount - 1;
                for (int intRow = 0; intRow <= loopTo; intRow++)
                {
                    // Columns 7 and 8 both count toward the total for every row, whatever its
                    // label.
                    txtTotalTCS.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 8].Value)));
                    // For "1 - Self" rows, column 10 = col4 + col5 - col7 - col8. For example,
                    // 5000 + 1000 - 4000 - 500 = 1500.
                    if (Operators.CompareString(withBlock.Cells[intRow, 0].Text, "1 - Self", false) == 0)
                    {
                        withBlock.Cells[intRow, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 8].Value));
                    }

                    // For "2 - Spouse or Other Person" rows, column 10 = col6 - col7. Rows with
                    // any other label keep their existing column 10.
                    if (Operators.CompareString(withBlock.Cells[intRow, 0].Text, "2 - Spouse or Other Person", false) == 0)
                    {
                        withBlock.Cells[intRow, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 7].Value));
                    }

                    // Negative results are floored at 0. If col7 + col8 exceed col4 + col5 in a
                    // self row, column 10 shows 0 instead of a negative amount.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 10].Value)) < 0.0d)
                    {
                        withBlock.Cells[intRow, 10].Value = 0;
                    }
                }
            }
        }

        /// <summary>
        /// Passing the total through Val normalises it: blank text becomes "0" and trailing
        /// non-numeric characters are dropped.
        /// </summary>
        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            txtTCSPaid.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotalTCS.Text));
        }

        /// <summary>
        /// TDS paid is the sum of three boxes, recomputed here only when txtTotalTDS16 changes.
        /// </summary>
        private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
        {
            txtTDSPaid.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotalTDS16.Text) + Microsoft.VisualBasic.Conversion.Val(txtTDS16A.Text) + Microsoft.VisualBasic.Conversion.Val(txtSellerTDS.Text));
        }

        /// <summary>
        /// Rebuilds the foreign-tax totals. Column 3 sums into tax on foreign income and column 4
        /// into relief; column 4 is also added to one of two relief buckets chosen by the section
        /// code in column 5. All four totals start at "0" on every run.
        /// </summary>
        private void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txtTxReliefUS90A.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            {
                var withBlock = this.sprITR2SchdTR_Sheet1;
                int loopTo = withBlock.NonEmptyRowCount - 1;
                for (int intRow = 0; intRow <= loopTo; intRow++)
                {
                    txtTotTaxOnFSI.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject((Microsoft.VisualBasic.Conversion.Val(txtTotTaxOnFSI.Text)), withBlock.Cells[intRow, 3].Value));
                    txtTxReliefUS90A.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject((Microsoft.VisualBasic.Conversion.Val(txtTxReliefUS90A.Text)), withBlock.Cells[intRow, 4].Value));
                    // Codes "90" and "90A" feed the applicable bucket and "91" feeds the other.
                    // Any other code, or a blank one, adds column 4 to neither bucket, so the
                    // buckets can sum to less than txtTxReliefUS90A. For example, rows (90, 300),
                    // (91, 200) and (blank, 50) give buckets 300 and 200 and a relief total of
                    // 550.
                    if (Operators.CompareString(withBlock.Cells[intRow, 5].Text, "90", false) == 0 | Operators.CompareString(withBlock.Cells[intRow, 5].Text, "90A", false) == 0)
                        txtTotIncDTAAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 4].Value)));
                    else if (Operators.CompareString(withBlock.Cells[intRow, 5].Text, "91", false) == 0)
                        txtTotIncDTANotAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 4].Value)));
                }
            }
        }

        /// <summary>
        /// Mirrors the bucket into txtRelief90 with negatives clamped to 0: -200 gives "0" and 350
        /// gives "350". IIf evaluates both branches, and both are plain Val calls here.
        /// </summary>
        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief90.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtTotIncDTAAppl.Text) < 0.0d, 0, Microsoft.VisualBasic.Conversion.Val(txtTotIncDTAAppl.Text)));
        }

        /// <summary>
        /// Applies the same clamp to the section 91 bucket before writing it into txtRelief91.
        /// </summary>
        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief91.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtTotIncDTANotAppl.Text) < 0.0d, 0, Microsoft.VisualBasic.Conversion.Val(txtTotIncDTANotAppl.Text)));
        }

        /// <summary>
        /// When the Advance event reports forward movement, one row is appended so entry can
        /// continue; a backward advance leaves the row count unchanged. The other Advance handlers
        /// below follow this pattern for their own sheets.
        /// </summary>
        private void sprGoodsTraded_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprGoodsTraded_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprRawmaterial_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprRawmaterial_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprFinishedProduct_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprFinishedProduct_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprSalary_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprSalary_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Columns 3, 5 and 7 hold buttons that open the detail box for sub-sheet 171, 172 or 173.
        /// Column 9 opens the shared ITR details box, and clicks in any other column do nothing.
        /// </summary>
        private void sprSalary_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            switch (e.Column)
            {
                case 3:
                    {
                        // Each detail box is placed at the same fixed location and size and
                        // brought to the front, so it covers whatever lies there until a close
                        // button hides it.
                        this.grbSal171.Visible = true;
                        this.grbSal171.Location = new Point(3, 344);
                        this.grbSal171.Size = new Size(724, 181);
                        this.grbSal171.BringToFront();
                        break;
                    }

                case 5:
                    {
                        this.grbSal172.Visible = true;
                        this.grbSal172.Location = new Point(3, 344);
                        this.grbSal172.Size = new Size(724, 181);
                        this.grbSal172.BringToFront();
                        break;
                    }

                case 7:
                    {
                        this.grbSal173.Visible = true;
                        this.grbSal173.Location = new Point(3, 344);
                        this.grbSal173.Size = new Size(724, 181);
                        this.grbSal173.BringToFront();
                        break;
                    }

                default:
                    {
                        switch (e.Column)
                        {
                            case 9:
                                {
                                    // Adding the box to TabPage4's Controls moves it there from
                                    // any earlier parent, so the shared details box appears on
                                    // this tab. ITRDetailsTag is set to "Sal_89A" before
                                    // ITRDetailsSheet runs.
                                    TabPage4.Controls.Add(this.grbITRDetails);
                                    this.grbITRDetails.BringToFront();
                                    this.grbITRDetails.Visible = true;
                                    this.ITRDetailsTag = "Sal_89A";
                                    this.ITRDetailsSheet();
                                    break;
                                }
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Sums column 1 of the allowance sheet into txtTotalOtherAllowance, starting from blank
        /// text that Val reads as 0.
        /// </summary>
        private void sprOtherAllowanceDetails_Change(object sender, ChangeEventArgs e)
        {
            txtTotalOtherAllowance.Text = "";
            {
                var withBlock = this.sprOtherAllowanceDetails_Sheet1;
                // The row counter is a short, so the sheet's non-empty row count must stay within
                // short range for this conversion to succeed.
                short loopTo = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo1 = loopTo; intRow <= loopTo1; intRow++)
                    txtTotalOtherAllowance.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 1].Value)));
            }
        }

        /// <summary>
        /// For each salary row, column 12 becomes the sum of columns 2, 4, 6, 8, 10 and 11, and the
        /// grand total adds up column 12. Columns 2, 4 and 6 are the ones rebuilt from the three
        /// salary sub-sheets. For example, 50000, 2000, 0, 1000, 0 and 500 give 53500.
        /// </summary>
        private void sprSalary_Change(object sender, ChangeEventArgs e)
        {
            txtTotalGrossSalary.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            {
                var withBlock = this.sprSalary_Sheet1;
                int loopTo = withBlock.NonEmptyRowCount - 1;
                for (int intRow = 0; intRow <= loopTo; intRow++)
                {
                    withBlock.Cells[intRow, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 11].Value));
                    txtTotalGrossSalary.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 12].Value)));
                }
            }
        }

        /// <summary>
        /// Rebuilds salary column 2 from sub-sheet 171, then recomputes the salary totals.
        /// </summary>
        private void sprsal171_Change(object sender, ChangeEventArgs e)
        {
            {
                // Column 2 is zeroed on every salary row first, so the sub-sheet is applied afresh
                // each time instead of adding onto earlier results.
                var withBlock = this.sprSalary_Sheet1;
                short loopTo = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock.NonEmptyRowCount - 1);
                for (short intRow2 = 0, loopTo1 = loopTo; intRow2 <= loopTo1; intRow2++)
                    withBlock.Cells[intRow2, 2].Value = 0;
            }

            {
                var withBlock1 = this.sprsal171_Sheet1;
                short loopTo2 = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock1.NonEmptyRowCount - 1);
                for (short intRow1 = 0, loopTo3 = loopTo2; intRow1 <= loopTo3; intRow1++)
                {
                    // Column 0 of the sub-sheet holds a 1-based salary row number. Subtracting 1
                    // and rounding gives the target index, so "2" targets row index 1.
                    short rw = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(Math.Round(Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow1, 0].Value)) - 1d));
                    // A blank or zero row number gives -1, and that sub-row is skipped. Several
                    // sub-rows can point at one salary row and are added together: (1, 200) and
                    // (1, 300) give 500 in row index 0.
                    if (rw >= 0)
                    {
                        this.sprSalary_Sheet1.Cells[rw, 2].Value = Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[rw, 2].Value)) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow1, 2].Value));
                    }
                }
            }

            // Recomputing here keeps column 12 and the gross total in step with the new column 2
            // values.
            sprSalary_Change(null, null);
        }

        /// <summary>
        /// Rebuilds salary column 4 from sub-sheet 172 the same way as sprsal171_Change, but with a
        /// different rule for out-of-range row numbers.
        /// </summary>
        private void sprsal172_Change(object sender, ChangeEventArgs e)
        {
            {
                var withBlock = this.sprSalary_Sheet1;
                short loopTo = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo1 = loopTo; intRow <= loopTo1; intRow++)
                    withBlock.Cells[intRow, 4].Value = 0;
            }

            {
                var withBlock1 = this.sprSal172_Sheet1;
                short loopTo2 = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock1.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo3 = loopTo2; intRow <= loopTo3; intRow++)
                {
                    short rw;
                    // A row number of 0 (including blank text) or above the salary sheet's
                    // non-empty row count sends the amount to the first salary row instead of
                    // skipping it. With 3 salary rows, a number of 5 is added to row index 0.
                    if (Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 0].Value)) == 0.0d | Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 0].Value)) > Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(this.sprSalary_Sheet1.NonEmptyRowCount))
                    {
                        rw = 0;
                    }
                    else
                    {
                        rw = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(Math.Round(Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 0].Value)) - 1d));
                    }

                    // The sub-row's column 2 amount is added onto whatever the target row's column
                    // 4 already holds, so several sub-rows accumulate.
                    this.sprSalary_Sheet1.Cells[rw, 4].Value = Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[rw, 4].Value)) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 2].Value));
                }
            }

            sprSalary_Change(null, null);
        }

        /// <summary>
        /// Works like sprsal172_Change, but reads sub-sheet 173 and writes salary column 6.
        /// </summary>
        private void sprsal173_Change(object sender, ChangeEventArgs e)
        {
            {
                var withBlock = this.sprSalary_Sheet1;
                short loopTo = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo1 = loopTo; intRow <= loopTo1; intRow++)
                    withBlock.Cells[intRow, 6].Value = 0;
            }

            {
                var withBlock1 = this.sprSal173_Sheet1;
                short loopTo2 = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock1.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo3 = loopTo2; intRow <= loopTo3; intRow++)
                {
                    short rw;
                    // Zero, blank or too-large row numbers fall back to salary row index 0,
                    // matching sub-sheet 172.
                    if (Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 0].Value)) == 0.0d | Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 0].Value)) > Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(this.sprSalary_Sheet1.NonEmptyRowCount))
                    {
                        rw = 0;
                    }
                    else
                    {
                        rw = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(Math.Round(Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 0].Value)) - 1d));
                    }

                    this.sprSalary_Sheet1.Cells[rw, 6].Value = Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[rw, 6].Value)) + Microsoft.VisualBasic.Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock1.Cells[intRow, 2].Value));
                }
            }

            sprSalary_Change(null, null);
        }

        /// <summary>
        /// Hides all three detail boxes, not only its own, then applies sub-sheet 171 to salary
        /// column 2.
        /// </summary>
        private void btnSal171_Click(object sender, EventArgs e)
        {
            this.grbSal171.Visible = false;
            this.grbSal172.Visible = false;
            this.grbSal173.Visible = false;
            sprsal171_Change(null, null);
        }

        /// <summary>
        /// Closes every detail box, then applies sub-sheet 172 to salary column 4.
        /// </summary>
        private void btnSal172_Click(object sender, EventArgs e)
        {
            this.grbSal171.Visible = false;
            this.grbSal172.Visible = false;
            this.grbSal173.Visible = false;
            sprsal172_Change(null, null);
        }

        /// <summary>
        /// Closes every detail box, then applies sub-sheet 173 to salary column 6.
        /// </summary>
        private void btnSal173_Click(object sender, EventArgs e)
        {
            this.grbSal171.Visible = false;
            this.grbSal172.Visible = false;
            this.grbSal173.Visible = false;
            sprsal173_Change(null, null);
        }

        /// <summary>
        /// Salary income = net salary - deductions under 16. For example, 480000 - 50000 = 430000.
        /// Only a change to the net-salary box reruns this step.
        /// </summary>
        private void txtNetSalary_TextChanged(object sender, EventArgs e)
        {
            txtSalaryIncome.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtNetSalary.Text) - Microsoft.VisualBasic.Conversion.Val(txtDeductionUS16.Text));
        }

        /// <summary>
        /// Net salary = gross total - other allowances. For example, 53500 - 3500 = 50000. A change
        /// to the allowance total alone does not rerun this step.
        /// </summary>
        private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
        {
            txtNetSalary.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotalGrossSalary.Text) - Microsoft.VisualBasic.Conversion.Val(txtTotalOtherAllowance.Text));
        }

        /// <summary>
        /// Deductions under 16 add three sub-boxes, but only changes to the first box rerun the sum
        /// here.
        /// </summary>
        private void txtSal16ia_TextChanged(object sender, EventArgs e)
        {
            txtDeductionUS16.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSal16ia.Text) + Microsoft.VisualBasic.Conversion.Val(txtSal16ii.Text) + Microsoft.VisualBasic.Conversion.Val(txtSal16iii.Text));
        }

        /// <summary>
        /// Appends a row on forward advance, like sprGoodsTraded_Advance.
        /// </summary>
        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.spr80GA_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.spr80GB_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.spr80GC_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.spr80GD_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Rows appended here stay empty until filled, and trailing empty rows lie beyond
        /// NonEmptyRowCount, so sprAdvanceTax_Change does not visit them.
        /// </summary>
        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprAdvanceTax_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprTDS16_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprTDS16_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprTDS16A_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Gives the TCS grid room for another entry. sprTCS_Change fills column 10 only for rows
        /// inside the non-empty range.
        /// </summary>
        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprTCS_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2CoOwnerProp_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2SchdTR_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2SchFAB_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2SchFAC_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2SchFAD_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2SchFAE_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// When the combo in column 10 closes, column 11 receives the trimmed text between the
        /// first and second "-" of the chosen item, so "ABC - 123" gives "123". Items without a
        /// dash clear column 11.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (e.Column == 10)
            {
                string co_name = this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (co_name.Contains("-"))
                {
                    this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(co_name, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
                }
                else
                {
                    this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }

                // Sends a Tab keystroke to the active window so focus moves on from the combo
                // cell.
                System.Windows.Forms.SendKeys.Send("{Tab}");
            }
        }

        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprITR2SchFAF_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprSchITR2FAA_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprSch10AA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprSch10AA_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// As in the other Advance handlers, a row is added on every forward advance regardless of
        /// content, even when the last row is still empty.
        /// </summary>
        private void sprSchUD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = this.sprSchUD_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }
    }
}
