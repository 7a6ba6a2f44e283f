/*
 * Recomputes capital gain totals and fills the set-off grids and summary text boxes from cell
 * values in the gain, loss and set-off spreadsheets. CalculateTotalCG sums fixed cells of sprSTCG,
 * sprLTCG and their land sheets, splits each bucket by sign into the sprCGSetOffLOsses grid, and
 * then calls CGSetOff. Editing that grid copies its column 10 into text boxes and into column 1 of
 * sprCurrYearSetoff. Editing sprCurrYearSetoff runs SchLossRemCYLA and copies each row's last
 * column into sprSetoffBfLosses. Every read goes through Conversion.Val, so blank or non-numeric
 * cells count as 0.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
    /// <summary>
    /// Each bucket is written into the sprCGSetOffLOsses grid by sign. A negative amount goes into
    /// row 0 as a positive figure and clears the bucket's row in column 2. A zero or positive
    /// amount goes into column 2 and clears the row 0 cell. For example, stcg15 = -500 writes "500"
    /// to [0,3] and "" to [1,2].
    /// </summary>
    private void CalculateTotalCG()
    {
        double stcg15;
        double stcg30;
        double stcgAppRate;
        double ltcg15 = 0.0;
        double ltcg20 = 0.0;
        stcg15 = 0.0;
        stcg30 = 0.0;
        stcgAppRate = 0.0;
        double ltcgDtaa = 0.0;
        double stcgDtaa = 0.0;
        // Row 13 is summed from column 4 up to the last non-empty column. If there are four or
        // fewer non-empty columns, the loop does nothing and the land sum stays 0.
        for (int i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
        {
            stcgAppRate += Conversion.Val(sprSTCGLand_Sheet1.Cells[13, i].Value);
        }
        // The displayed total is built from its own list of cells and subtracts [61,4]. The bucket
        // sums below re-read some of these cells and add others, such as rows 55, 58, 59 and 60,
        // so this text box need not equal the sum of the buckets.
        txtTotalCGSTCG.Text = Conversions.ToString(stcgAppRate + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value));
        stcg15 = Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value);
        stcg30 = Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value);
        // stcgAppRate already holds the land-sheet sum from the loop, so these cells are added on
        // top of it rather than replacing it.
        stcgAppRate = stcgAppRate + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value);
        stcgDtaa = Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value);
        // The amount from cell [61,4] is written as is, with no sign split, so a negative value
        // appears in row 0 as a negative number.
        sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(stcgDtaa);
        if (stcg15 < 0.0)
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(0.0 - stcg15);
            sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
        }
        else
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(stcg15);
        }
        if (stcg30 < 0.0)
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(0.0 - stcg30);
            sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
        }
        else
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(stcg30);
        }
        if (stcgAppRate < 0.0)
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(0.0 - stcgAppRate);
            sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
        }
        else
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(stcgAppRate);
        }
        // Same pattern as the short-term side, but it reads row 14 of the land sheet. The land sum
        // seeds ltcg20, not ltcg15.
        for (int j = 4; j <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; j++)
        {
            ltcg20 += Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value);
        }
        // [103,4] is subtracted from the displayed total, and like [61,4] on the short-term side
        // it is also written unsplit to row 0.
        txtTotalLTCG.Text = Conversions.ToString(ltcg20 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[46, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[62, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[77, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[99, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value));
        ltcg20 = ltcg20 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[97, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[102, 4].Value);
        ltcg15 = Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[62, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[77, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[101, 4].Value);
        ltcgDtaa = Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value);
        sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(ltcgDtaa);
        if (ltcg15 < 0.0)
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(0.0 - ltcg15);
            sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
        }
        else
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ltcg15);
        }
        if (ltcg20 < 0.0)
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(0.0 - ltcg20);
            sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
        }
        else
        {
            sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
            sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ltcg20);
        }
        // CGSetOff runs only after every bucket cell has been written, so it sees the complete
        // grid.
        CGSetOff();
    }

    /// <summary>
    /// Text boxes and sprCurrYearSetoff receive the values of column 10, rows 1 to 7. The copy goes
    /// in order, so grid row n lands in sprCurrYearSetoff row n+3.
    /// </summary>
    private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
        txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
        txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
        txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
        txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
        txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
        txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
        // The total adds the seven column-10 cells, including negatives, with no clamping.
        txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        // While chkEditGCSetoff is checked, CGSetOff is not called, so the grid's current values
        // are left as they are after an edit.
        if (!chkEditGCSetoff.Checked)
        {
            CGSetOff();
        }
    }

    private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
    {
        // Only a change to the expenses box triggers this sum. A change to the depreciation box
        // alone does not refresh the total here.
        txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text));
    }

    private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
    {
        // Receipts minus the Sec57 deduction, plus both the 58 and 59 amounts. For example, 1000 -
        // 200 + 50 + 30 = 880.
        txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
    }

    private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // SchLossRemCYLA runs before the copy loop, so any cells it updates are the ones copied.
        SchLossRemCYLA();
        // Rows 0 to NonEmptyRowCount-1 each take the text of the sheet's last column into column 1
        // of sprSetoffBfLosses. Row positions are kept, so the destination mirrors the source row
        // for row.
        for (int i = 0; i <= sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1; i++)
        {
            sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i, checked(sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text;
        }
        // Row 14, columns 2 to 4, are summed. A sum of zero or below shows as "0", so this box
        // never displays a negative.
        if (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value) > 0.0)
        {
            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value));
        }
        else
        {
            txtLossesOfCurrentYear.Text = Conversions.ToString(0);
        }
    }

    private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Same row 14, columns 2 to 4, sum as the current-year sheet, but without clamping, so a
        // negative total is shown as is.
        txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 4].Value)));
    }
}
