/*
 * Keeps the form's derived figures in step with user edits. Each handler reads values from
 * spreadsheet cells or text boxes through Conversion.Val, so text that does not start with a
 * number counts as 0, then writes sums or differences back to other cells or boxes. The schedule
 * and capital-gain handlers also push results into the current-year set-off grid and into one of
 * three groups of text boxes, picked by the same exemption-then-flag priority. Other handlers
 * rebuild column totals from scratch on every change, or recompute one row's balance.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
public partial class frmITR7_26 : System.Windows.Forms.Form
{
    #region "Event Handlers"

    /// <summary>
    /// Recomputes every derived row of column 4 on each change, in a fixed top-down order. Later
    /// totals read cells written earlier in this same pass: row 10 feeds 11, rows 11 and 13 feed
    /// 14, row 19 feeds 20, rows 20, 32 and 41 feed 42, rows 42 and 47 feed 48, and rows 49, 54 and
    /// 61 feed 63. Reordering these statements would make a total use the previous edit's value.
    /// </summary>
    private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Calculate Total of Depreciation and update its total row
        sprSchBP_Sheet1.Cells[10, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[7, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[8, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[9, 4].Value));

        // Calculate balance after various deductions
        sprSchBP_Sheet1.Cells[11, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[1, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[2, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[3, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[4, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[5, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[10, 4].Value));

        // Row 13 holds row 12 passed through Val, so non-numeric text in row 12 becomes 0 before
        // it is added into row 14.
        sprSchBP_Sheet1.Cells[13, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[12, 4].Value);
        sprSchBP_Sheet1.Cells[14, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[11, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[13, 4].Value));

        // Row 19 is built first because row 20 subtracts it. For example, rows 14=50000, 15=2000
        // and 19=7000 give row 20=45000.
        sprSchBP_Sheet1.Cells[19, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[17, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[18, 4].Value));
        sprSchBP_Sheet1.Cells[20, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[14, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[15, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[19, 4].Value));

        // Row 32 adds rows 21 to 31, and row 41 adds rows 33 to 40. Row 42 then computes row 20
        // plus row 32 minus row 41.
        sprSchBP_Sheet1.Cells[32, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[21, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[22, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[23, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[24, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[25, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[26, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[27, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[28, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[29, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[30, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[31, 4].Value));

        sprSchBP_Sheet1.Cells[41, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[33, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[34, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[35, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[36, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[38, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[39, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[40, 4].Value));
        // With row 20=45000, row 32=10000 and row 41=4000, row 42 becomes 51000.
        sprSchBP_Sheet1.Cells[42, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[20, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[32, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[41, 4].Value));

        sprSchBP_Sheet1.Cells[47, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[44, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[45, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[46, 4].Value));
        // Row 48 adds row 47 to row 42. Row 49 takes row 48's raw Value, without Val, so both rows
        // show the same figure.
        sprSchBP_Sheet1.Cells[48, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[42, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[47, 4].Value));
        sprSchBP_Sheet1.Cells[49, 4].Value = sprSchBP_Sheet1.Cells[48, 4].Value;

        // Rows 54 and 61 are separate sub-results, each built from its own block of rows. Row 61
        // is row 59 less row 60, so row 59 must be set first.
        sprSchBP_Sheet1.Cells[54, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[51, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[52, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[53, 4].Value));

        sprSchBP_Sheet1.Cells[59, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[56, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[57, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[58, 4].Value));
        sprSchBP_Sheet1.Cells[61, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[59, 4].Value) -
                                             Conversion.Val(sprSchBP_Sheet1.Cells[60, 4].Value));

        // Calculate total business/profession income
        sprSchBP_Sheet1.Cells[63, 4].Value = (Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value) +
                                             Conversion.Val(sprSchBP_Sheet1.Cells[61, 4].Value));

        // Handle set-off calculations for losses
        if (Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value) < 0)
        {
            // A negative row 49 is a loss. Its magnitude goes into two loss cells, and the income
            // cell [2,1] is set to 0. For example, row 49 = -5000 puts 5000 in sprCurrYearSetoff
            // [0,3] and in sprBPSetOff [3,3].
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = -Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            sprBPSetOff_Sheet1.Cells[3, 3].Value = -Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
        }
        else
        {
            // A zero or positive row 49 clears both loss cells and carries the amount into the
            // income cell, so exactly one side is non-zero.
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
            sprBPSetOff_Sheet1.Cells[3, 3].Value = 0;
        }

        // Handle profit calculations and exemptions
        if (Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value) > 0)
        {
            // Check for income exemptions or special provisions
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 ||
                Conversion.Val(txtExmptIncomeUS1023C.Text) > 0 ||
                ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
            {
                // Only one of the three text boxes is written, chosen in priority order. If either
                // exemption amount is positive, or the combo text is in ArrPartBT1AppItem, the
                // exemption box wins, even when the flag is "Yes". The other two boxes keep
                // whatever they held. When row 63 is zero or negative, none of the three is
                // written.
                txtt2ProfBusGain.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value));
            }
            else if (cbo22provisionFlag.Text.CompareTo("Yes") == 0)
            {
                // CompareTo uses the current culture and needs an exact "Yes" match for this
                // branch.
                txtPartB37ii.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value));
            }
            else
            {
                txtProfitGains.Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value));
            }
        }

        // Runs the current-year set-off handler after its cells [0,3] and [2,1] were rewritten
        // above, so it works from the new values. Both of its arguments are passed as null.
        sprCurrYearSetoff_Change(null, null);
    }

    /// <summary>
    /// Fires only when the other-than-corpus box changes. An edit to txtFCorpusFundDonation alone
    /// does not refresh txtForeignContriFund here.
    /// </summary>
    private void txtFOtherThanCorpusFund_TextChanged(object sender, EventArgs e)
    {
        // Calculate foreign contribution fund total
        txtForeignContriFund.Text = Conversions.ToString(Conversion.Val(txtFCorpusFundDonation.Text) +
                                    Conversion.Val(txtFOtherThanCorpusFund.Text));
    }

    /// <summary>
    /// Reads the foreign fund total as it currently stands. That total is set by the handler above,
    /// not recomputed here.
    /// </summary>
    private void txtVoluntaryContriFund_TextChanged(object sender, EventArgs e)
    {
        // Calculate total contributions fund
        txtTotalContriFund.Text = Conversions.ToString(Conversion.Val(txtVoluntaryContriFund.Text) +
                                  Conversion.Val(txtForeignContriFund.Text));
    }

    /// <summary>
    /// The chargeable amount is anonymous income minus donations received, floored at 0. The other
    /// amount is whatever of the anonymous income is not chargeable. For example, 100000 and 30000
    /// give chargeable 70000 and other 30000. With 150000 received, chargeable is 0 and other is
    /// 100000.
    /// </summary>
    private void txtAnonymousAggregateInc_TextChanged(object sender, EventArgs e)
    {
        var anonymousIncome = Conversion.Val(txtAnonymousAggregateInc.Text);
        var donationRecd = Conversion.Val(txtDonationRcvd.Text);

        // Calculate chargeable donation amount
        if ((anonymousIncome - donationRecd) > 0)
        {
            // This handler and txtDonationRcvd_TextChanged run the same calculation, so editing
            // either input recomputes both outputs.
            txtDonationChargable.Text = Conversions.ToString(anonymousIncome - donationRecd);
        }
        else
        {
            // Writing the literal "0" keeps the next line's Val read at zero when donations cover
            // the whole anonymous income.
            txtDonationChargable.Text = "0";
        }

        // Calculate other donation amount
        txtDonationOther.Text = Conversions.ToString(Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationChargable.Text));
    }

    /// <summary>
    /// Mirrors txtAnonymousAggregateInc_TextChanged, triggered by edits to the donations-received
    /// box.
    /// </summary>
    private void txtDonationRcvd_TextChanged(object sender, EventArgs e)
    {
        var anonymousIncome = Conversion.Val(txtAnonymousAggregateInc.Text);
        var donationRecd = Conversion.Val(txtDonationRcvd.Text);

        // Calculate chargeable donation amount
        if ((anonymousIncome - donationRecd) > 0)
        {
            // Both outputs depend on the current text of both boxes, and not only on the one that
            // changed.
            txtDonationChargable.Text = Conversions.ToString(anonymousIncome - donationRecd);
        }
        else
        {
            txtDonationChargable.Text = "0";
        }

        // Calculate other donation amount
        txtDonationOther.Text = Conversions.ToString(Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationChargable.Text));
    }

    /// <summary>
    /// CGIntraSetoff runs first, and column 9 is read only after it returns. Rows 1, 2, 3 and 5 of
    /// column 9 are copied to one of three text-box groups and to the set-off grid. Row 7 becomes
    /// the total. Applicability_PartBTIB1 is called last, after every box is written.
    /// </summary>
    private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        CGIntraSetoff();

        // Handle exemptions and special provisions
        if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 ||
            Conversion.Val(txtExmptIncomeUS1023C.Text) > 0)
        {
            // The group is chosen like the business-income routing above, minus the
            // ArrPartBT1AppItem check. A positive exemption amount selects the T2 boxes, then a
            // "Yes" flag selects T3, and otherwise the TI boxes. Boxes of the groups not chosen
            // are left unchanged.
            txtT2STCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
            txtT2STCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
            txtT2STCGApp.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
            txtT2LTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
        }
        else if (cbo22provisionFlag.Text.CompareTo("Yes") == 0)
        {
            txtT3STCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
            txtT3STCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
            txtT3STCGApp.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
            txtT3LTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
        }
        else
        {
            txtTISTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
            txtTISTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
            txtTISTCGApp.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
            txtTILTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
        }

        // Update current year set-off values
        sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value);
        // Set-off rows 5, 6, 7 and 9 of column 1 take rows 1, 2, 3 and 5 of column 9. Row 8 of the
        // set-off grid is not written here.
        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value);
        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value);
        sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value);

        txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value));
        Applicability_PartBTIB1();
    }

    /// <summary>
    /// Resets the total and adds column 4 of every row from 0 to NonEmptyRowCount-1. The running
    /// sum lives in the text box and is parsed with Val on each pass.
    /// </summary>
    private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Starting from "0" means the box shows 0 when the grid has no rows.
        txtTotalSATax.Text = "0";
        // Calculate total self-assessment tax
        for (int i = 0; i < sprAdvanceTax_Sheet1.NonEmptyRowCount; i++)
        {
            txtTotalSATax.Text = Conversions.ToString(Conversion.Val(txtTotalSATax.Text) +
                                Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
        }
    }

    /// <summary>
    /// Adds columns 7 and 8 for each row. The box starts as "", which Val reads as 0, so an empty
    /// grid leaves the box blank rather than "0".
    /// </summary>
    private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotalTCS.Text = "";
        // Calculate total TCS amount
        for (int i = 0; i < sprTCS_Sheet1.NonEmptyRowCount; i++)
        {
            txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) +
                              Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) +
                              Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value));
        }
    }

    /// <summary>
    /// Sums column 9 of each row. As with TCS, an empty grid leaves the box blank.
    /// </summary>
    private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTDS16A.Text = "";
        // Calculate total TDS amount
        for (int i = 0; i < sprTDS16A_Sheet1.NonEmptyRowCount; i++)
        {
            txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) +
                             Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
        }
    }

    /// <summary>
    /// Rebuilds the total from column 10 of each row.
    /// </summary>
    private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Calculate total seller TDS amount
        txtSellerTDS.Text = "0";
        for (int i = 0; i < sprTDS26QB_Sheet1.NonEmptyRowCount; i++)
        {
            // The cell value is added without Val, through late-bound VB addition, while the
            // running total is parsed with Val.
            txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text),
                                sprTDS26QB_Sheet1.Cells[i, 10].Value));
        }
    }

    /// <summary>
    /// Recomputes column 16 of the edited row only. The formula depends on the exact text of column
    /// 0.
    /// </summary>
    private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Calculate TDS for other PAN holders
        if (sprTDS26QB_Sheet1.Cells[e.Row, 0].Text.CompareTo("O - Other PAN") == 0)
        {
            // For "O - Other PAN" rows, column 6 is left out: column 16 = column 7 - column 10.
            // For example, 500 and 300 give 200.
            sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) -
                                                       Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            // Returning here keeps the general formula below from overwriting the result.
            return;
        }
        // All other rows use column 6 + column 7 - column 10. For example, 1000 + 500 - 300 =
        // 1200.
        sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) +
                                                   Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) -
                                                   Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
    }

    /// <summary>
    /// Same shape as the 26QB handler, one column to the left. Column 15 of the edited row is
    /// recomputed from columns 5, 6 and 9.
    /// </summary>
    private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Calculate TDS for other PAN holders
        if (sprTDS16A_Sheet1.Cells[e.Row, 0].Text.CompareTo("O - Other PAN") == 0)
        {
            // For "O - Other PAN" rows, column 15 = column 6 - column 9, with column 5 ignored.
            sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) -
                                                      Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            return;
        }
        // Other rows use column 5 + column 6 - column 9. For example, 2000 + 800 - 500 gives 2300.
        sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) +
                                                  Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) -
                                                  Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
    }

    #endregion "Event Handlers"
}
}
