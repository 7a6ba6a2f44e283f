/*
 * Keeps capital-gain totals in step with several FarPoint Spread grids on the form. The button
 * handler hides the panel and reruns two change handlers. The advance handler adds a row to
 * sprSTCG4 when the user moves forward past its end. sprSTCG4_Change sums column 0 of sprSTCG4
 * into text boxes and writes that sum to row 57, column 4 of sprSTCG, a cell CalculateTotalCG
 * later reads and subtracts. CalculateTotalCG adds selected cells of the short- and long-term
 * sheets, puts each group's amount on the loss or gain side of sprCGSetOffLOsses by its sign, and
 * then calls CGSetOff.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {

        private void btnSTCG4_Click(object sender, System.EventArgs e)
        {
            pnlstcg4.Visible = false;
            // Passing null works because sprSTCG4_Change never reads sender or e. It runs first,
            // so row 57 of sprSTCG already holds the new total when sprSTCG_Change runs.
            sprSTCG4_Change(null, null);
            sprSTCG_Change(null, null);
        }

        private void sprSTCG4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprSTCG4_Sheet1;
                // The row count grows by one each time without checking whether a blank row
                // already exists.
                sheet.RowCount = sheet.RowCount + 1;
            }
        }

        private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtNotTaxUsDTAAStcg.Text = "";
            txtTotalAmtTaxUsDTAAStcg.Text = "";
            txtTotalDTA.Text = "";
            // Rows 0 to NonEmptyRowCount - 1 are summed, so with 3 non-empty rows indexes 0, 1 and
            // 2 are read. On an empty grid the loop is skipped and all three boxes stay "".
            int mxRow = sprSTCG4_Sheet1.NonEmptyRowCount - 1;

            for (int i = 0; i <= mxRow; i++)
            {
                // Running totals live as text and are reparsed each pass. Conversion.Val turns
                // blank or non-numeric text into 0, so "" plus 1500 gives "1500", and then plus
                // 250 gives "1750".
                txtTotalDTA.Text = Conversions.ToString(Conversion.Val(txtTotalDTA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                // The false argument makes this a binary, case-sensitive match, so only column 6
                // text that is exactly "No" adds column 0 to the taxable box.
                if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0)
                {
                    txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                }
            }
            // The total of every row, whatever its column 6 says, goes into the cell that
            // CalculateTotalCG subtracts from the short-term total.
            sprSTCG_Sheet1.Cells[57, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text);
        }

        private void CalculateTotalCG()
        {
            double stcg, stcg_111a, stcg_set_off_current;
            double ltcg, ltcg_112, ltcg_set_off, ltcg_set_off_current;
            Int16 i = default;
            stcg = 0;
            stcg_111a = 0;
            stcg_set_off_current = 0;
            ltcg = 0;
            ltcg_112 = 0;
            ltcg_set_off = 0;
            double stcg_brtfyl = 0;
            // Short Term Capital Gain Loss Total
            for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                // Sums row 12 of the land sheet from column 4 up to the last non-empty column. The
                // same running value is reused below as the base of the current set-off group.
                stcg_set_off_current += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
            }
            // Adds the listed column 4 cells of sprSTCG to the land-sheet sum and subtracts row
            // 57, the amount filled in by sprSTCG4_Change.
            txtTotalCGSTCG.Text = Conversions.ToString(stcg_set_off_current + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));

            // Common Calculation for Set Off
            stcg_111a = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value);
            stcg_brtfyl = Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value);
            stcg_set_off_current = stcg_set_off_current + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value)
                + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
            stcg = Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value);
            sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(stcg);

            // A negative group goes to the loss cell as a positive number and clears the gain
            // cell. For example, -2000 puts "2000" in [0,3] and blanks [1,2], while 500 blanks
            // [0,3] and puts "500" in [1,2]. Zero lands on the gain side as "0".
            if (stcg_111a < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(stcg_111a * -1);
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stcg_111a);
            }
            if (stcg_brtfyl < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(stcg_brtfyl * -1);
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stcg_brtfyl);
            }
            // stcg_set_off_current now holds the land-sheet sum plus rows 3, 16, 48, 52 and 56.
            // Its sign picks between [0,5] and [3,2].
            if (stcg_set_off_current < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(stcg_set_off_current * -1);
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(stcg_set_off_current);
            }

            // Long Term Capital Gain Loss Total
            for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                // The long-term land sheet is summed from row 13, not row 12, again starting at
                // column 4.
                ltcg += Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
            }

            // Row 98 is subtracted here and copied unsplit into [0,9] below, in the same way row
            // 57 is handled on the short-term side.
            txtTotalLTCG.Text = Conversions.ToString(ltcg + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[89, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value));

            // Common Calculation for Set Off
            ltcg_set_off_current = ltcg + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[89, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[97, 4].Value);
            ltcg_set_off = Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[95, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value);
            ltcg_112 = Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value);
            sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ltcg_112);
            // Same sign split as the short-term groups: losses go to columns 7 and 8 of row 0, and
            // gains go to rows 5 and 6 of column 2.
            if (ltcg_set_off < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ltcg_set_off * -1);
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ltcg_set_off);
            }
            if (ltcg_set_off_current < 0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ltcg_set_off_current * -1);
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ltcg_set_off_current);
            }

            // Runs only after every short- and long-term cell of sprCGSetOffLOsses has been
            // written, so CGSetOff sees the complete set.
            CGSetOff();
        }
    }
}
