/*
 * Recalculates figures on a form built from FarPoint Spread grids. CGSetOff21062023 reads gains
 * from row 0 of the set-off grid and offsets them against loss amounts held in column 10, writing
 * each amount used into the grid. It then copies column 10 values to another grid and to text
 * boxes. Change handlers re-total grid columns into text boxes whenever a cell changes, and
 * Advance handlers add a row when the user moves forward past a grid's last cell. Country-cell
 * handlers split text containing a hyphen across two columns, and MouseDown handlers record the
 * clicked grid in the shared TPITRMod1.activeSpread field.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Sets current-year gains against loss balances in a fixed priority order. Inputs come
        /// from sprCGSetOffLOsses_Sheet1: row 0 holds the gains in columns 3, 5, 7 and 8, and
        /// column 10 of rows 1, 3, 5 and 6 holds the losses. Each step writes min(gain, loss) into
        /// the gain's column on the loss's row and subtracts it from both locals. A loss used by an
        /// earlier step is therefore not available to a later one.
        /// </summary>
        private void CGSetOff21062023()
        {
            double estCG;
            double lst209;
            double lcg15;
            double lcg30;
            double lcg20;
            double sg;
            double lg;
            double losSch;
            int i;
            // Clears the result columns in rows 1 to 7 before recomputing, so figures from a
            // previous run don't survive when a step now writes nothing. Columns 6 and 10 are left
            // as they are.
            i = 1;
            do
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, checked((short)(3))].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, checked((short)(4))].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, checked((short)(5))].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, checked((short)(7))].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, checked((short)(8))].Text = "";
                i = checked(i + 1);
            }
            while (i <= 7);
            // Val turns a blank or non-numeric cell into 0, so an empty gain simply skips its
            // block below.
            estCG = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, checked((short)(3))].Value));
            Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, checked((short)(4))].Value));
            sg = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, checked((short)(5))].Value));
            Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, checked((short)(6))].Value));
            lg = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, checked((short)(7))].Value));
            losSch = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, checked((short)(8))].Value));
            lcg15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, checked((short)(10))].Value);
            lcg30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, checked((short)(10))].Value);
            lcg20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(10))].Value);
            lst209 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(10))].Value);
            // The first gain (row 0, column 3) is set off in order against row 3, then row 6, then
            // row 5. Example: a gain of 1000 with losses of 400, 300 and 500 writes 400 to row 3,
            // 300 to row 6 and 300 to row 5, leaving 200 in the row 5 loss for later steps.
            if (estCG > 0d)
            {
                if (lcg30 > 0d)
                {
                    // When the loss covers the whole gain, the gain is written and drops to 0;
                    // otherwise the full loss is written and the gain keeps the rest. Every block
                    // below follows this same two-branch pattern.
                    if (lcg30 >= estCG)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, checked((short)(3))].Value = estCG;
                        lcg30 = checked(lcg30 - estCG);
                        estCG = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, checked((short)(3))].Value = lcg30;
                        estCG = checked(estCG - lcg30);
                        lcg30 = 0d;
                    }
                }
                // Each later step rechecks that the gain is still positive, so once a gain is
                // fully absorbed the remaining losses are untouched.
                if (estCG > 0d & lst209 > 0d)
                {
                    if (lst209 >= estCG)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(3))].Value = estCG;
                        lst209 = checked(lst209 - estCG);
                        estCG = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(3))].Value = lst209;
                        estCG = checked(estCG - lst209);
                        lst209 = 0d;
                    }
                }
                if (estCG > 0d & lcg20 > 0d)
                {
                    if (lcg20 >= estCG)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(3))].Value = estCG;
                        lcg20 = checked(lcg20 - estCG);
                        estCG = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(3))].Value = lcg20;
                        estCG = checked(estCG - lcg20);
                        lcg20 = 0d;
                    }
                }
            }
            // The second gain (column 5) goes against row 6, then row 1, then row 5, using
            // whatever row 6 and row 5 balances the first gain left. Continuing the example, a
            // gain of 250 with a row 1 loss of 100 writes 100 to row 1 and 150 to row 5, leaving
            // 50 there.
            if (sg > 0d)
            {
                if (sg > 0d & lst209 > 0d)
                {
                    if (lst209 >= sg)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(5))].Value = sg;
                        lst209 = checked(lst209 - sg);
                        sg = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(5))].Value = lst209;
                        sg = checked(sg - lst209);
                        lst209 = 0d;
                    }
                }
                // There is no check here that sg is still positive. If the row 6 step already used
                // all of sg, 0 is written to row 1 column 5 and lcg15 stays as is.
                if (lcg15 > 0d)
                {
                    if (lcg15 >= sg)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, checked((short)(5))].Value = sg;
                        lcg15 = checked(lcg15 - sg);
                        sg = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, checked((short)(5))].Value = lcg15;
                        sg = checked(sg - lcg15);
                        lcg15 = 0d;
                    }
                }
                if (sg > 0d & lcg20 > 0d)
                {
                    if (lcg20 >= sg)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(5))].Value = sg;
                        lcg20 = checked(lcg20 - sg);
                        sg = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(5))].Value = lcg20;
                        sg = checked(sg - lcg20);
                        lcg20 = 0d;
                    }
                }
            }
            // The third gain (column 7) is set only against the row 6 loss. If that balance is
            // already used up or was never positive, row 6 column 7 is set to 0 explicitly.
            if (lg > 0d)
            {
                if (lst209 > 0d)
                {
                    if (lst209 >= lg)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(7))].Value = lg;
                        lst209 = checked(lst209 - lg);
                        lg = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(7))].Value = lst209;
                        lg = checked(lg - lst209);
                        lst209 = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(7))].Value = 0;
                }
            }
            // The fourth gain (column 8) is set only against what remains of the row 5 loss, and 0
            // is written when nothing remains. In the running example, 80 against 50 writes 50 and
            // leaves 30 unmatched.
            if (!(losSch <= 0d))
            {
                if (lcg20 > 0d)
                {
                    if (lcg20 >= losSch)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(8))].Value = losSch;
                        lcg20 = checked(lcg20 - losSch);
                        losSch = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(8))].Value = lcg20;
                        losSch = checked(losSch - lcg20);
                        lcg20 = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(8))].Value = 0;
                }
            }
            // Copies column 10 of rows 1, 2, 3, 5 and 6 into column 1 of rows 6, 7, 8, 10 and 11
            // of sprCurrYearSetoff_Sheet1 and into matching text boxes. These lines read the grid
            // cells again, not the locals reduced above.
            sprCurrYearSetoff_Sheet1.Cells[6, checked((short)(1))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, checked((short)(10))].Value));
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, checked((short)(10))].Value)));
            sprCurrYearSetoff_Sheet1.Cells[7, checked((short)(1))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, checked((short)(10))].Value));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, checked((short)(10))].Value)));
            sprCurrYearSetoff_Sheet1.Cells[8, checked((short)(1))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, checked((short)(10))].Value));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, checked((short)(10))].Value)));
            sprCurrYearSetoff_Sheet1.Cells[10, checked((short)(1))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(10))].Value));
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, checked((short)(10))].Value)));
            sprCurrYearSetoff_Sheet1.Cells[11, checked((short)(1))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(10))].Value));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, checked((short)(10))].Value)));
        }

        /// <summary>
        /// Grows the grid by one row when the user advances forward past its last cell, so new
        /// entries always have a row to go into. Each Advance handler below repeats this pattern
        /// for its own grid.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprSchUD_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprSch10AA_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        /// <summary>
        /// Recomputes the derived columns of each row and then the column totals in the text boxes.
        /// It runs on every cell change, so the totals are reset to 0 first and rebuilt from the
        /// grid rather than adjusted.
        /// </summary>
        private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtUD1.Text = Conversions.ToString(0);
            txtUD2.Text = Conversions.ToString(0);
            txtUD3.Text = Conversions.ToString(0);
            txtUD4.Text = Conversions.ToString(0);
            txtUD5.Text = Conversions.ToString(0);
            txtUD6.Text = Conversions.ToString(0);
            txtUD7.Text = Conversions.ToString(0);
            // NonEmptyRowCount minus one is used as the last row index, which treats filled rows
            // as running contiguously from the top. Rows below that count are not visited, and an
            // empty grid gives -1 so neither loop runs.
            int lastRow = checked(sprSchUD_Sheet1.NonEmptyRowCount - 1);
            // The derived columns start at row 1, so row 0 is not recalculated here, though the
            // totals loop below still adds it.
            int row = 1;
            while (true)
            {
                if (row > lastRow)
                {
                    break;
                }

                // Column 4 is column 1 minus columns 2 and 3, and column 7 is column 5 minus
                // column 6; for example, 1000, 200 and 300 give 500. This loop runs before the
                // totals loop so the totals include the fresh values.
                sprSchUD_Sheet1.Cells[row, checked((short)(4))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, checked((short)(1))].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, checked((short)(2))].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, checked((short)(3))].Value));
                sprSchUD_Sheet1.Cells[row, checked((short)(7))].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, checked((short)(5))].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, checked((short)(6))].Value));
                checked
                {
                    ++row;
                }
            }
            int lastTotalRow = checked(sprSchUD_Sheet1.NonEmptyRowCount - 1);
            int totalRow = 0;
            while (true)
            {
                if (totalRow > lastTotalRow)
                {
                    break;
                }

                // Each text box accumulates one column, but not in order: txtUD1 sums column 1,
                // txtUD7 sums column 2, and txtUD2 to txtUD6 sum columns 3 to 7.
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(1))].Value)));
                txtUD7.Text = Conversions.ToString(Conversion.Val(txtUD7.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(2))].Value)));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(3))].Value)));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(4))].Value)));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(5))].Value)));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(6))].Value)));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, checked((short)(7))].Value)));
                checked
                {
                    ++totalRow;
                }
            }
            // Runs the sprBfCfLosses_Change handler directly with a null sender and null
            // arguments, so it recomputes after these totals change.
            sprBfCfLosses_Change(null, null);
        }

        /// <summary>
        /// Sums column 1 of every filled row, from row 0, into txtTotalSch10AA, starting from 0 so
        /// each change rebuilds the total.
        /// </summary>
        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSch10AA.Text = Conversions.ToString(0);
            int lastRow = checked(sprSch10AA_Sheet1.NonEmptyRowCount - 1);
            int row = 0;
            while (true)
            {
                if (row > lastRow)
                {
                    break;
                }

                txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch10AA_Sheet1.Cells[row, checked((short)(1))].Value)));
                checked
                {
                    ++row;
                }
            }
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = spr80GA_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = spr80GB_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = spr80GC_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = spr80GD_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprAdvanceTax_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Blanking the total works as a reset because Val of an empty string is 0.
            txtTotalAdvanceTax.Text = "";
            int lastRow = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
            int row = 0;
            while (true)
            {
                if (row > lastRow)
                {
                    break;
                }

                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[row, checked((short)(4))].Value)));
                checked
                {
                    ++row;
                }
            }
            // With blnAutoCalculate set, the same rows are also split by the label in column 0.
            // Only an exact, case-sensitive match of "Advance Tax" goes to txtAdvTaxPaid; every
            // other row, including one with a blank label, goes to txtSATaxPaid. Example: a row
            // labelled "Advance Tax" with 5000 and any other row with 2000 give 5000 and 2000,
            // with 7000 in the overall total.
            if (blnAutoCalculate)
            {
                txtAdvTaxPaid.Text = Conversions.ToString(0);
                txtSATaxPaid.Text = Conversions.ToString(0);
                int lastPaidRow = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
                int paidRow = 0;
                while (true)
                {
                    if (paidRow > lastPaidRow)
                    {
                        break;
                    }

                    if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[paidRow, 0].Text, "Advance Tax", TextCompare: false) == 0)
                    {
                        txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[paidRow, checked((short)(4))].Value)));
                    }
                    else
                    {
                        txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[paidRow, checked((short)(4))].Value)));
                    }
                    checked
                    {
                        ++paidRow;
                    }
                }
            }
        }

        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprITR2SchdTR_Sheet1;
                FarPoint.Win.Spread.SheetView current = sheet;
                sheet.RowCount = checked(current.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds four totals from every filled row of sprITR2SchdTR_Sheet1: columns 3 and 4 are
        /// each summed, and column 4 is also split by the code in column 5.
        /// </summary>
        public void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);
            int lastRow = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
            int row = 0;
            while (true)
            {
                if (row > lastRow)
                {
                    break;
                }

                // These two sums add the raw cell value with late-bound AddObject instead of Val,
                // so the cell's content is converted by the Visual Basic runtime rather than
                // parsed leniently.
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[row, checked((short)(3))].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[row, checked((short)(4))].Value));
                // Rows whose column 5 text is exactly "90" or "90A" add their column 4 to
                // txtTotIncDTAAppl, and rows with "91" add it to txtTotIncDTANotAppl. Any other
                // code is counted only in the first two totals.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(5))].Text, "90", TextCompare: false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(5))].Text, "90A", TextCompare: false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(4))].Value)));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(5))].Text, "91", TextCompare: false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, checked((short)(4))].Value)));
                }
                checked
                {
                    ++row;
                }
            }
        }

        /// <summary>
        /// When a combo choice closes and the column 0 text contains a hyphen, the text is split.
        /// The trimmed part before the first hyphen stays in column 0 and the trimmed part after it
        /// goes to column 1; for example, "AB - Name" gives "AB" and "Name", and anything after a
        /// second hyphen is dropped. Because column 0 then has no hyphen, later events leave it
        /// alone.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountry = "";
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(0))].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// Applies the same split to the active row on each key press, so entries made by keyboard
        /// are split too.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountry;
            strCountry = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// Runs the hyphen check again on key release for the active row.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountry;
            strCountry = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread field when it is clicked, so code
        /// that reads that field works on the grid the user last clicked. The other MouseDown
        /// handlers do the same for their own grids.
        /// </summary>
        private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }

        /// <summary>
        /// Applies the same hyphen split as the sprITR2SchdTR close-up handler, this time to
        /// sprITR2SchdFSI_Sheet1.
        /// </summary>
        private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountry = "";
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, checked((short)(0))].Text.Contains("-"))
            {
                strCountry = sprITR2SchdFSI_Sheet1.Cells[e.Row, checked((short)(0))].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }

        private void sprFrnCompImmediatePrntCompDtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFrnCompImmediatePrntCompDtls;
        }

        private void sprFrnCompUltimatePrntCompDtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFrnCompUltimatePrntCompDtls;
        }

        /// <summary>
        /// Unlike the sprITR2SchdTR key handlers, this split runs only while the active cell is in
        /// column 0.
        /// </summary>
        private void sprITR2SchdFSI_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string strCountry = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(0))].Text.Contains("-"))
                {
                    strCountry = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(0))].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
                }
            }
        }

        private void sprITR2SchdFSI_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string strCountry = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(0))].Text.Contains("-"))
                {
                    strCountry = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(0))].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(1))].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, checked((short)(0))].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
                }
            }
        }

        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        /// <summary>
        /// Splits the text as the other close-up handlers do, on sprITR2SchFAB_Sheet1. It then
        /// always moves the active cell to column 2 of the same row, whether or not a split
        /// happened.
        /// </summary>
        private void sprSchITR2FAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountry = "";
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strCountry = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Key-press version of that split for the active row; unlike the close-up handler, it does
        /// not move the active cell.
        /// </summary>
        private void sprITR2SchFAB_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountry = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                strCountry = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }
    }
}
