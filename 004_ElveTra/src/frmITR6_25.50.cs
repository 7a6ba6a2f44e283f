/*
 * Event handlers on a Windows Forms tax form that recompute derived figures whenever a FarPoint
 * Spread grid or a total text box changes. Each handler reads fixed cells or walks a grid's rows,
 * parses values with Conversion.Val so that blank or non-numeric text counts as zero, and writes
 * results back as text or cell values. Some handlers feed others: the special-income grid writes
 * txtSchdSITotal and txtSITAXTotal, whose TextChanged handlers copy the totals onward, and the
 * current-year set-off grid pushes figures into the losses grid and the set-off grid.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Rebuilds every deduction total from the grid on each change. Column 0 holds a section
        /// code, column 1 the claimed amount and column 2 the allowable amount. All totals start
        /// from empty or zero, so editing a cell never counts a row twice.
        /// </summary>
        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The loop below adds to whatever text these boxes hold, so they must be reset first;
            // Conversion.Val("") gives 0.
            txtDeductVIAI.Text = "";
            txtDeductVIAII.Text = "";
            txtTotalDeduction.Text = 0.ToString();
            txtTotalDedcuctionAllowable.Text = 0.ToString();
            // Rows 0 to NonEmptyRowCount-1 are visited; on an empty sheet num is -1 and the loop
            // body never runs.
            int num = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                // Codes are trimmed and then compared exactly and case-sensitively, so "80g" or a
                // code with inner spaces matches neither group below.
                string str = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                string text = str;
                if (Operators.CompareString(text, "80G", false) == 0 || Operators.CompareString(text, "80GGC", false) == 0 || Operators.CompareString(text, "80GGA", false) == 0 || Operators.CompareString(text, "80GGB", false) == 0)
                {
                    // For example, with txtDeductVIAI showing "500" and an allowable amount of
                    // 200, the box becomes "700".
                    txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                }
                else if (Operators.CompareString(text, "80IA", false) == 0 || Operators.CompareString(text, "80IAB", false) == 0 || Operators.CompareString(text, "80IB", false) == 0 || Operators.CompareString(text, "80IC", false) == 0 || Operators.CompareString(text, "80IC/80IE", false) == 0 || Operators.CompareString(text, "80ID", false) == 0 || Operators.CompareString(text, "80JJA", false) == 0 || Operators.CompareString(text, "80JJAA", false) == 0 || Operators.CompareString(text, "80LA(1)", false) == 0 || Operators.CompareString(text, "80IAC", false) == 0 || Operators.CompareString(text, "80PA", false) == 0 || Operators.CompareString(text, "80LA(1A)", false) == 0 || Operators.CompareString(text, "80IBA", false) == 0 || Operators.CompareString(text, "80M", false) == 0)
                {
                    // A code outside both lists adds to neither subgroup but still counts in the
                    // overall totals below.
                    txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                }
                // Every row adds here, matched or not. The cell Value goes through late-bound
                // Operators.AddObject instead of Val, so an empty cell adds zero and a numeric
                // cell adds its number; for example, "1000" plus 250 gives "1250".
                txtTotalDeduction.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDeduction.Text), sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDedcuctionAllowable.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDedcuctionAllowable.Text), sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }

        /// <summary>
        /// When the user moves forward past the edge of the grid (AdvanceNext true), one row is
        /// appended so entry can continue.
        /// </summary>
        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprIncChargebleIT3_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView = sheet;
                // sheet and sheetView refer to the same sheet, so RowCount grows by exactly one.
                sheet.RowCount = checked(sheetView.RowCount + 1);
            }
        }
        /// <summary>
        /// Sums column 2 into txtSchdSITotal and column 3 into txtSITAXTotal over the non-empty
        /// rows, then copies the income total into txtSplIncome.
        /// </summary>
        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Both boxes accumulate during the loop, so they are emptied first.
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            int num = checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                // Each write raises txtSchdSITotal_TextChanged, so the copies below run once per
                // row, not just at the end.
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
            }
            // Passing the total through Val makes an empty result show as "0" instead of blank.
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
        }
        /// <summary>
        /// In each pass of the income loop the income total is written before the tax total, so the
        /// tax copy made here can lag by one row; txtSITAXTotal_TextChanged then brings
        /// txtSplRateTax up to date.
        /// </summary>
        private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        /// <summary>
        /// Keeps txtSplRateTax equal to the tax total whenever that total changes on its own.
        /// </summary>
        private void txtSITAXTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }
        /// <summary>
        /// When a non-empty choice is closed in column 0, the matching percentage is written into
        /// column 1 of the same row as a fraction.
        /// </summary>
        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {

            // Selections in other columns, or an empty selection, leave the row untouched.
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
            {
                // Text matching none of the options below leaves num at 0, so column 1 becomes
                // "0".
                double num = 0.0;
                string text = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                string text2 = text;
                // Matching is exact, so each option's wording must be identical to the combo
                // item's text.
                if (Operators.CompareString(text2, "111A (STCG on shares where STT paid)", false) == 0)
                {
                    num = 15.0;
                }
                else if (Operators.CompareString(text2, "115AD (STCG for FIIs on securities where STT not paid)", false) == 0)
                {
                    num = 30.0;
                }
                else if (Operators.CompareString(text2, "112 proviso (LTCG on listed securities/ units without indexation)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "112 (LTCG on others)", false) == 0)
                {
                    num = 20.0;
                }
                else if (Operators.CompareString(text2, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                {
                    num = 30.0;
                }
                else if (Operators.CompareString(text2, "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115AC (LTCG for non-resident on bonds/GDR)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115ACA (LTCG for an employee of specified company on GDR)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115AD (LTCG for FIIs on securities)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115E(b) - Income by way of long term capital gains", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)", false) == 0)
                {
                    num = 30.0;
                }
                else if (Operators.CompareString(text2, "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)", false) == 0)
                {
                    num = 30.0;
                }
                // The percentage is divided by 100, so 15 becomes "0.15" and 30 becomes "0.3".
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(num / 100.0);
            }
        }
        /// <summary>
        /// For each column from 2 to the last, recomputes row 20 from rows 15, 16 and 17, checking
        /// row 16 against a limit row chosen by column: row 7 for columns 6 and 10, row 0 for
        /// column 7, and row 4 for the rest. Afterwards it totals row 19 into txtLossesOfCrYear.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The bound is cast to short inside checked, so a column count above the short range
            // throws OverflowException.
            var loopTo = checked((short)(sprBfCfLosses_Sheet1.ColumnCount - 1));
            for (int j = 2; j <= loopTo; j = checked((short)unchecked(j + 1)))
            {
                switch (j)
                {
                    case 6:
                    case 10:
                        {
                            // When row 16 exceeds row 7, row 20 is row 15 minus row 16 plus row 17
                            // with nothing further taken off.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, checked((int)j)].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value));
                                break;
                            }

                            // Otherwise the shortfall is row 7 minus row 16. For example, with row
                            // 7 at 100, row 15 at 80, row 16 at 30 and row 17 at 10: 80-30+10-70
                            // gives -10.
                            double num3 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value);
                            sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value) - num3);
                            break;
                        }

                    case 7:
                        {
                            // For column 7 the comparison is against row 0, but this branch starts
                            // from row 11 instead of row 15.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, checked((int)j)].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[11, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value));
                                break;
                            }

                            // Here the amount taken off is row 0 minus row 15, not minus row 16.
                            double num2 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value);
                            sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value) - num2);
                            break;
                        }

                    case 8:
                    case 9:
                        {
                            // Columns 8 and 9 compare row 16 with row 4.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, checked((int)j)].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value));
                                break;
                            }

                            // As for columns 6 and 10, the shortfall is measured against row 16.
                            double num5 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value);
                            sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value) - num5);
                            break;
                        }

                    // First sets column 5 to column 3 minus column 4 for rows 0 through 14. Row 20
                    // of column 3 is then derived using rows 4 and 15 of column 5 together with
                    // rows 16 and 17 of column 3.
                    case 3:
                    case 4:
                    case 5:
                        {
                            short num6 = 0;
                            // The do-while always covers exactly 15 rows, whatever the sheet's
                            // size.
                            do
                            {
                                sprBfCfLosses_Sheet1.Cells[num6, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[num6, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[num6, 4].Value));
                                num6 = checked((short)unchecked(num6 + 1));
                            }
                            while (num6 <= 14);
                            // Setting j to 5 makes the outer loop go on at column 6, so columns 4
                            // and 5 never get their own pass and are handled only here.
                            j = 5;
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, checked((int)j)].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value));
                                break;
                            }

                            // The amount taken off is row 4 of column 5 minus row 15 of column 3.
                            double num4 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value);
                            sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) - num4);
                            break;
                        }

                    // Reached for column 2 and any column after 10.
                    default:
                        if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, checked((int)j)].Value))
                            sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value));
                        else
                        {
                            // For example, with row 4 at 100, row 15 at 40, row 16 at 30 and row
                            // 17 at 10: 100-40 is 60, and row 20 becomes 40-30+10-60, which is
                            // -40.
                            double num = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value);
                            sprBfCfLosses_Sheet1.Cells[20, checked((int)j)].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, checked((int)j)].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, checked((int)j)].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, checked((int)j)].Value) - num);
                        }

                        break;
                }
            }
            // Row 19 of columns 4 and 5 is left out of this total; row 19 itself is read as it
            // stands and is not computed by this handler.
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 10].Value));
        }

        /// <summary>
        /// Shows the row 18 total of columns 2 to 4 when it is positive, otherwise 0, then passes
        /// figures on to the set-off and losses grids.
        /// </summary>
        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The three cell Values are added late-bound before Val, so empty cells count as zero.
            if (Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value, sprCurrYearSetoff_Sheet1.Cells[18, 3].Value), sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)) > 0.0)
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value, sprCurrYearSetoff_Sheet1.Cells[18, 3].Value), sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)));
            else
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            // Rows 1 to NonEmptyRowCount-2 are copied, skipping the first row and the last
            // non-empty row. For example, with 20 non-empty rows, rows 1 to 18 go to rows 0 to 17
            // of the target.
            int num = checked(sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2);
            for (int i = 1; i <= num; i = checked(i + 1))
            {
                // Each row moves up by one in the target, and only the last column's text is
                // copied.
                sprSetoffBfLosses_Sheet1.Cells[checked(i - 1), 1].Text = sprCurrYearSetoff_Sheet1.Cells[i, checked(sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text;
            }

            // These are written as numeric Values rather than Text, so the losses grid's cell
            // arithmetic reads them as numbers.
            sprBfCfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[19, 2].Value);
            sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[19, 3].Value);
        }
        /// <summary>
        /// Copies one computed cell into row 82, column 5 of the business schedule grid, as a
        /// number.
        /// </summary>
        private void sprDeduction35_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[82, 5].Value = Conversion.Val(sprDeduction35_Sheet1.Cells[9, 3].Value);
        }

        /// <summary>
        /// Every change to the grid reruns the full capital-gains calculation in CalculateTotalCG.
        /// </summary>
        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }


    }
}
