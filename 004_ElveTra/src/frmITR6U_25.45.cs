/*
 * Event handlers for this form's Spread grids recompute derived cells and text boxes whenever a
 * grid is edited. Every cell is read as a double through Conversion.Val, and results are written
 * back as text or numeric values. The current-year set-off handler copies its row-19 totals into
 * cells (15,2) and (16,3) of the brought-forward losses sheet. The losses handler reads those two
 * cells when it rebuilds row 20, so the set-off figures reach the loss grid only after that grid's
 * own Change handler runs again. The remaining handlers copy one cell across sheets, recompute
 * capital gains, or fill the deemed-income boxes from the MAT sheet.
 */
using FarPoint.Win.Spread;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds row 20 for every column from 2 to the last column, then totals row 19 into
        /// txtLossesOfCrYear. Each branch takes row 15, subtracts row 16 and adds row 17. When row
        /// 16 does not exceed a per-column limit row, the branch also subtracts a temp difference.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int year;
            short col;
            // Last column index as a short, since the loop variable is a short; for a sheet with
            // 11 columns this is 10.
            short maxcol = Convert.ToInt16(sprBfCfLosses_Sheet1.ColumnCount - 1);
            // The loop starts at column 2, so this handler never recomputes columns 0 and 1.
            for (col = 2; col <= maxcol; col++)
            {
                switch (col)
                {
                    // Limit row is row 7. Example: row7=100, row16=40 gives temp=60; with row15=50
                    // and row17=10, row 20 becomes 50-40+10-60=-40. If row16 were 120 instead, row
                    // 20 would be 50-120+10=-60.
                    case 6:
                    case 10:
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[7, col].Value)))
                            {
                                double temp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[7, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value));
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)) - temp);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)));
                            }

                            break;
                        }

                    // Column 7 compares row 16 with row 0, but temp is row 0 minus row 15. The
                    // else branch starts from row 11, not row 15. Example: row0=100, row15=50,
                    // row16=30, row17=5 gives temp=50 and row 20 = 50-30+5-50=-25.
                    case 7:
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[0, col].Value)))
                            {
                                double temp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[0, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value));
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)) - temp);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[11, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)));
                            }

                            break;
                        }

                    // Same pattern as columns 6 and 10, but with row 4 as the limit row.
                    case 8:
                    case 9:
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, col].Value)))
                            {
                                double temp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value));
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)) - temp);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)));
                            }

                            break;
                        }
                    // Columns 3 to 5 are handled in one pass, and all results land in row 20 of
                    // column 3.
                    case 3:
                    case 4:
                    case 5:
                        {
                            // Rows 0 to 14 of column 5 become column 3 minus column 4; for
                            // example, 80 and 30 give 50.
                            for (year = 0; year <= 14; year++)
                            {
                                sprBfCfLosses_Sheet1.Cells[year, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[year, 3].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[year, 4].Value)));
                            }

                            // Reassigning the loop variable makes the for loop move on to column
                            // 6, so columns 4 and 5 never reach this switch themselves.
                            col = 5;
                            // Here the sheet mixes columns: row 16 and row 17 come from column 3,
                            // while the limit row 4 and the starting row 15 come from column 5.
                            // Row 16 of column 3 is the cell that sprCurrYearSetoff_Change fills.
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 3].Value)) <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, col].Value)))
                            {
                                // Here temp is row 4 of column 5 minus row 15 of column 3.
                                double temp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, 3].Value));
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 3].Value)) - temp);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 3].Value)));
                            }

                            break;
                        }

                    // Covers column 2 and any column past 10. The comparison uses row 4, and temp
                    // is row 4 minus row 15. Row 15 of column 2 is the value copied in by
                    // sprCurrYearSetoff_Change.
                    default:
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) <= Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, col].Value)))
                            {
                                double temp = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value));
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)) - temp);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, col].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[15, col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, col].Value)));
                            }

                            break;
                        }
                }
            }

            // The total reads row 19, not the row 20 just written, and adds columns 2, 3 and 6 to
            // 10. Columns 4 and 5 are left out because column 3 already carries their combined
            // result.
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 9].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[19, 10].Value)));
        }

        /// <summary>
        /// Publishes the current-year loss total and pushes the set-off results into the set-off
        /// and brought-forward loss sheets.
        /// </summary>
        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Adds the three row-18 cell values with Operators.AddObject before Val. Only a
            // positive sum is shown; zero or negative sums show 0.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value, sprCurrYearSetoff_Sheet1.Cells[18, 3].Value), sprCurrYearSetoff_Sheet1.Cells[18, 4].Value))) > 0.0)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value, sprCurrYearSetoff_Sheet1.Cells[18, 3].Value), sprCurrYearSetoff_Sheet1.Cells[18, 4].Value))));
            }
            else
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            }

            // Copies the last-column text of each row, from row 1 up to NonEmptyRowCount-2, into
            // column 1 of sprSetoffBfLosses, one row higher. For example, with 10 non-empty rows,
            // rows 1 to 8 fill rows 0 to 7. With fewer than 3 non-empty rows, nothing is copied.
            for (int row = 1, loopTo = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2; row <= loopTo; row++)
                sprSetoffBfLosses_Sheet1.Cells[row - 1, 1].Text = sprCurrYearSetoff_Sheet1.Cells[row, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
            // Row-19 values for columns 2 and 3 become inputs that sprBfCfLosses_Change reads at
            // (15,2) and (16,3).
            sprBfCfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[19, 2].Value));
            sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[19, 3].Value));
        }

        /// <summary>
        /// Copies the single result at row 9, column 3 into row 82, column 5 of the
        /// business-profits sheet, as a number.
        /// </summary>
        private void sprDeduction35_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[82, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction35_Sheet1.Cells[9, 3].Value));
        }

        /// <summary>
        /// All recalculation is left to CalculateTotalCG, so every edit on this sheet triggers it.
        /// </summary>
        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void sprMAT_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // When Sec115BBA_115BABapp returns true, deemed income under 115JB is forced to 0. In
            // that case txtdeemedIncome keeps whatever it held before.
            if (Sec115BBA_115BABapp())
            {
                txtDeemedncome115JB.Text = Conversions.ToString(0);
            }
            else
            {
                // Row 43, column 4 is floored at zero: -500 shows as 0, and 1200 shows as 1200.
                txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprMAT_Sheet1.Cells[43, 4].Value)) <= 0.0 ? 0.0 : Conversion.Val(RuntimeHelpers.GetObjectValue(sprMAT_Sheet1.Cells[43, 4].Value)));
                // Unlike the line above, row 46 is copied without any floor, so a negative value
                // is shown as is.
                txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprMAT_Sheet1.Cells[46, 4].Value)));
            }
        }
    }
}
