/*
 * Event handlers on this form recompute derived figures in grid cells and text boxes whenever
 * their inputs change. The business-profit schedule handler recalculates a chain of subtotals in
 * column 4. It then sends the final figure to one of three text boxes and writes the loss or
 * income into two set-off grids. Finally it re-runs the current-year set-off handler. The
 * capital-gain handler routes column-10 totals the same way and then calls
 * Applicability_PartBTIB1, while the other handlers sum grid rows or combine text boxes, reading
 * every input through Conversion.Val so that blank text counts as 0.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR7U_24 : System.Windows.Forms.Form
{
    /// <summary>
    /// Recomputes the schedule top-down, and the order matters because later lines read subtotals
    /// written by earlier ones: row 10 feeds row 11, rows 11 and 13 feed row 14, rows 14, 15 and 19
    /// feed row 20, and so on down to row 63. Moving a line above the one that fills its inputs
    /// would read stale values. For example, rows 7, 8 and 9 of 100, 50 and 25 give row 10 = 175;
    /// with row 1 = 1000 and rows 2–5 empty, row 11 = 825.
    /// </summary>
    private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        sprSchBP_Sheet1.Cells[10, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[9, 4].Value);
        sprSchBP_Sheet1.Cells[11, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[10, 4].Value);
        sprSchBP_Sheet1.Cells[13, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[12, 4].Value);
        sprSchBP_Sheet1.Cells[14, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 4].Value);
        sprSchBP_Sheet1.Cells[19, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 4].Value);
        sprSchBP_Sheet1.Cells[20, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 4].Value)) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 4].Value);
        sprSchBP_Sheet1.Cells[32, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[26, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[31, 4].Value);
        sprSchBP_Sheet1.Cells[41, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 4].Value);
        sprSchBP_Sheet1.Cells[42, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[20, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 4].Value)) - Conversion.Val(sprSchBP_Sheet1.Cells[41, 4].Value);
        sprSchBP_Sheet1.Cells[47, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[45, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 4].Value);
        sprSchBP_Sheet1.Cells[48, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[47, 4].Value);
        // Copies the cell object as it is, without Conversion.Val, so row 49 takes the number that
        // row 48 received just above.
        sprSchBP_Sheet1.Cells[49, 4].Value = sprSchBP_Sheet1.Cells[48, 4].Value;
        sprSchBP_Sheet1.Cells[54, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 4].Value)) - Conversion.Val(sprSchBP_Sheet1.Cells[53, 4].Value);
        sprSchBP_Sheet1.Cells[59, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 4].Value)) - Conversion.Val(sprSchBP_Sheet1.Cells[58, 4].Value);
        sprSchBP_Sheet1.Cells[61, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[59, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[60, 4].Value);
        sprSchBP_Sheet1.Cells[63, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 4].Value);
        // A negative row 49 is treated as a loss: its magnitude goes into column 3 of both set-off
        // grids and the income cell is zeroed. Otherwise the loss cells are zeroed and the value
        // goes to the income cell. For example, −500 puts 500 in [0,3] and [3,3] and 0 in [2,1].
        if (Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value) < 0d)
        {
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = -Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            sprBPSetOff_Sheet1.Cells[3, 3].Value = -Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
        }
        else
        {
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
            sprBPSetOff_Sheet1.Cells[3, 3].Value = 0;
        }

        // The inner if/else chain is this if's only statement, so when row 63 is zero or negative
        // none of the three text boxes is written and each keeps its previous text. The checks run
        // in priority order: first an exempt-income amount or a claimed section found in
        // ArrPartBT1AppItem, then the "Yes" flag, then the default box. The non-short-circuit |
        // evaluates all three exemption tests.
        if (Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value) > 0d)
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0d | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0d | ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
            {
                txtt2ProfBusGain.Text = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
            }
            else if ((cbo22provisionFlag.Text ?? "") == "Yes")
            {
                txtPartB37ii.Text = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
            }
            else
            {
                txtProfitGains.Text = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
            }

        // Runs the current-year set-off recalculation directly, with null sender and event
        // arguments, after the set-off cells it depends on have been updated above.
        sprCurrYearSetoff_Change(null, null);
    }

    /// <summary>
    /// Foreign contribution total is the corpus amount plus the other amount, recalculated only
    /// when the other-than-corpus box changes.
    /// </summary>
    private void txtFOtherThanCorpusFund_TextChanged(object sender, EventArgs e)
    {
        txtForeignContriFund.Text = (Conversion.Val(txtFCorpusFundDonation.Text) + Conversion.Val(txtFOtherThanCorpusFund.Text)).ToString();
    }

    /// <summary>
    /// Grand total of voluntary plus foreign contributions, recalculated when the voluntary box
    /// changes.
    /// </summary>
    private void txtVoluntaryContriFund_TextChanged(object sender, EventArgs e)
    {
        txtTotalContriFund.Text = (Conversion.Val(txtVoluntaryContriFund.Text) + Conversion.Val(txtForeignContriFund.Text)).ToString();
    }

    /// <summary>
    /// Chargeable amount is the aggregate minus donations received, floored at 0. Other is then the
    /// aggregate plus that chargeable amount. For example, 1000 and 300 give 700 and 1700, while
    /// 1000 and 1200 give 0 and 1000.
    /// </summary>
    private void txtAnonymousAggregateInc_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text) > 0d)
        {
            txtDonationChargable.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text)).ToString();
        }
        else
        {
            txtDonationChargable.Text = 0.ToString();
        }

        // Reads back the chargeable text just written, so it must stay after the if/else.
        txtDonationOther.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) + Conversion.Val(txtDonationChargable.Text)).ToString();
    }

    /// <summary>
    /// Same calculation as the aggregate-income handler, so that a change in either input refreshes
    /// both outputs; the two must be kept identical.
    /// </summary>
    private void txtDonationRcvd_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text) > 0d)
        {
            txtDonationChargable.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text)).ToString();
        }
        else
        {
            txtDonationChargable.Text = 0.ToString();
        }

        txtDonationOther.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) + Conversion.Val(txtDonationChargable.Text)).ToString();
    }

    /// <summary>
    /// Chooses the target text boxes with the same priority as the business schedule: first exempt
    /// income, then the "Yes" flag, then the default group. This test does not check the claimed
    /// exemption section.
    /// </summary>
    private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0d | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0d)
        {
            txtT2STCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
            txtT2STCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
            txtT2STCGApp.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
            txtT2LTCG10Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
            txtT2LTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
        }
        else if ((cbo22provisionFlag.Text ?? "") == "Yes")
        {
            txtT3STCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
            txtT3STCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
            txtT3STCGApp.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
            txtT3LTCG10Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
            txtT3LTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
        }
        else
        {
            txtTISTCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
            txtTISTCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
            txtTISTCGApp.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
            txtTILTCG10Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
            txtTILTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
        }

        // Copies rows 1, 2, 3, 5 and 6 into the current-year set-off grid whichever branch ran.
        // Rows 4 and 7 are left out here and appear only in the total below.
        sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
        txtTotalCG.Text = (Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)).ToString();
        // Called last, so it sees the text boxes and set-off cells already updated.
        Applicability_PartBTIB1();
    }

    private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Resets to 0 and then accumulates over rows 0 to NonEmptyRowCount − 1. The running total
        // is kept as text and reparsed on each pass, and with no rows the box stays "0".
        txtTotalSATax.Text = 0.ToString();
        int loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
        for (int i = 0; i <= loopTo; i++)
            txtTotalSATax.Text = (Conversion.Val(txtTotalSATax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value)).ToString();
    }

    private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Starts from an empty string, so a grid with no rows leaves the box blank rather than
        // showing 0. Each row adds column 7 and column 8.
        txtTotalTCS.Text = "";
        int loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1;
        for (int i = 0; i <= loopTo; i++)
            txtTotalTCS.Text = (Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value)).ToString();
    }

    private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Like the TCS total, this starts blank, so an empty grid leaves the box blank; each row
        // adds column 9.
        txtTDS16A.Text = "";
        int loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
        for (int i = 0; i <= loopTo; i++)
            txtTDS16A.Text = (Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value)).ToString();
    }

    private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Unlike the other grid totals, the column-10 cell is not passed through Conversion.Val.
        // Operators.AddObject applies Visual Basic late-bound addition to the raw cell object.
        txtSellerTDS.Text = 0.ToString();
        int loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
        for (int i = 0; i <= loopTo; i++)
            txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 10].Value));
    }

    /// <summary>
    /// Fills column 16 for the edited row only. Rows marked "O - Other PAN" get column 7 minus
    /// column 10, and every other row also adds column 6. For example, 200, 50 and 30 give 20 for
    /// Other PAN and 220 otherwise.
    /// </summary>
    private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // A null cell text becomes "" and so takes the else branch.
        if ((sprTDS26QB_Sheet1.Cells[e.Row, 0].Text ?? "") == "O - Other PAN")
        {
            sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
        }
        else
        {
            sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
        }
    }
}
