/*
 * Keeps derived amounts on the form up to date as the user edits grids and text boxes. Each
 * handler re-reads its inputs with VB.Val, which returns a double, reads blank or non-numeric text
 * as 0, and stops at the first character it cannot parse. It then writes totals back into cells or
 * text boxes. The business/profession handler builds a chain of subtotals, splits the result into
 * loss or income cells on the set-off sheets, and then runs the current-year set-off handler. The
 * capital-gains handler copies column 12 of its grid into one of three sets of boxes and into the
 * current-year set-off sheet. Which set receives a result depends on the exempt-income boxes and
 * on cbo22provisionFlag reading exactly "Yes".
 */
using VB = Microsoft.VisualBasic.Conversion;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.Office.Interop.Word;
using System;
using System.Drawing;
using System.Windows.Forms;
using ElveTra.My;
using Font = System.Drawing.Font;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        #region INCOME FROM BUSINESS OR PROFESSION
        /// <summary>
        /// Recomputes every derived row of column 4 on any cell change, so input rows need no
        /// handler of their own. Order matters because later rows read rows written earlier in the
        /// same pass. Row 11 uses the new row 10, row 14 the new rows 11 and 13, and row 63 the new
        /// rows 49, 54 and 61. Moving a line below one that reads it would leave a stale figure
        /// until the next edit.
        /// </summary>
        private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[10, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[7, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[8, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[9, 4].Value);
            // Row 11 is row 1 less rows 2 to 5 and row 10. With row 1 at 500000, rows 2 to 5 at
            // 20000 in all and rows 7 to 9 at 30000, row 10 becomes 30000 and row 11 becomes
            // 450000.
            sprSchBP_Sheet1.Cells[11, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[1, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[2, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[3, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[4, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[5, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[10, 4].Value);
            sprSchBP_Sheet1.Cells[13, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[12, 4].Value);
            sprSchBP_Sheet1.Cells[14, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[11, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[13, 4].Value);
            sprSchBP_Sheet1.Cells[19, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[17, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[18, 4].Value);
            sprSchBP_Sheet1.Cells[20, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[14, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[15, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[19, 4].Value);
            // Rows 21 to 31 are added to the running figure in row 42, while rows 33 to 40, summed
            // into row 41, are subtracted from it.
            sprSchBP_Sheet1.Cells[32, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[21, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[22, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[23, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[24, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[25, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[26, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[27, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[28, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[29, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[30, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[31, 4].Value);
            sprSchBP_Sheet1.Cells[41, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[33, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[34, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[35, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[36, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[37, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[38, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[39, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[40, 4].Value);
            sprSchBP_Sheet1.Cells[42, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[20, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[32, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[41, 4].Value);
            sprSchBP_Sheet1.Cells[47, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[44, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[45, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[46, 4].Value);
            sprSchBP_Sheet1.Cells[48, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[42, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[47, 4].Value);
            // Row 49 takes row 48's stored value as it is, without VB.Val, so it holds the double
            // written on the line above.
            sprSchBP_Sheet1.Cells[49, 4].Value = sprSchBP_Sheet1.Cells[48, 4].Value;
            sprSchBP_Sheet1.Cells[54, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[51, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[52, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[53, 4].Value);
            sprSchBP_Sheet1.Cells[59, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[56, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[57, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[58, 4].Value);
            sprSchBP_Sheet1.Cells[61, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[59, 4].Value) - VB.Val(sprSchBP_Sheet1.Cells[60, 4].Value);
            sprSchBP_Sheet1.Cells[63, 4].Value = VB.Val(sprSchBP_Sheet1.Cells[49, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[54, 4].Value) + VB.Val(sprSchBP_Sheet1.Cells[61, 4].Value);

            // Splits row 49 by sign. For -5000, the loss cells on both set-off sheets get 5000 and
            // the income cell gets 0. For 8000, the income cell gets 8000 and both loss cells get
            // 0. The unused side is always zeroed so a figure from an earlier edit cannot linger.
            if (VB.Val(sprSchBP_Sheet1.Cells[49, 4].Value) < 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = -VB.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                sprBPSetOff_Sheet1.Cells[3, 3].Value = -VB.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = VB.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
                sprBPSetOff_Sheet1.Cells[3, 3].Value = 0;
            }

            // The final figure goes to exactly one of three boxes, tested in order. When row 63 is
            // zero or negative, none of them is written and they keep their previous text.
            if (VB.Val(sprSchBP_Sheet1.Cells[63, 4].Value) > 0)
            {
                // The non-short-circuit | evaluates all three tests. The third is true when the
                // selected exemption text appears in ArrPartBT1AppItem.
                if (VB.Val(txtExmpIncomeUS1021.Text) > 0 | VB.Val(txtExmptIncomeUS1023C.Text) > 0 | ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
                {
                    txtt2ProfBusGain.Text = VB.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
                }
                else if (string.Compare(cbo22provisionFlag.Text, "Yes", false) == 0)
                {
                    txtPartB37ii.Text = VB.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
                }
                else
                {
                    txtProfitGains.Text = VB.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
                }
            }
            // Runs the current-year set-off handler directly so its results pick up the cells just
            // written above. Both event arguments are passed as null.
            sprCurrYearSetoff_Change(null, null);
        }

        /// <summary>
        /// The foreign contribution total is recalculated only when the other-than-corpus box
        /// changes.
        /// </summary>
        private void txtFOtherThanCorpusFund_TextChanged(object sender, EventArgs e)
        {
            txtForeignContriFund.Text = (VB.Val(txtFCorpusFundDonation.Text) + VB.Val(txtFOtherThanCorpusFund.Text)).ToString();
        }

        /// <summary>
        /// Adds the voluntary box to the foreign contribution total as it currently reads.
        /// </summary>
        private void txtVoluntaryContriFund_TextChanged(object sender, EventArgs e)
        {
            txtTotalContriFund.Text = (VB.Val(txtVoluntaryContriFund.Text) + VB.Val(txtForeignContriFund.Text)).ToString();
        }

        /// <summary>
        /// The chargeable part is the amount by which aggregate anonymous income exceeds donations
        /// received, floored at 0. The other part is the remainder. For example, 100000 and 30000
        /// give 70000 chargeable and 30000 other. With 120000 received, they give 0 chargeable and
        /// 100000 other.
        /// </summary>
        private void txtAnonymousAggregateInc_TextChanged(object sender, EventArgs e)
        {
            if (VB.Val(txtAnonymousAggregateInc.Text) - VB.Val(txtDonationRcvd.Text) > 0)
            {
                txtDonationChargable.Text = (VB.Val(txtAnonymousAggregateInc.Text) - VB.Val(txtDonationRcvd.Text)).ToString();
            }
            else
            {
                txtDonationChargable.Text = (0).ToString();
            }
            txtDonationOther.Text = (VB.Val(txtAnonymousAggregateInc.Text) - VB.Val(txtDonationChargable.Text)).ToString();
        }

        /// <summary>
        /// Same calculation as the aggregate-income handler, so editing either input refreshes both
        /// outputs.
        /// </summary>
        private void txtDonationRcvd_TextChanged(object sender, EventArgs e)
        {
            if (VB.Val(txtAnonymousAggregateInc.Text) - VB.Val(txtDonationRcvd.Text) > 0)
            {
                txtDonationChargable.Text = (VB.Val(txtAnonymousAggregateInc.Text) - VB.Val(txtDonationRcvd.Text)).ToString();
            }
            else
            {
                txtDonationChargable.Text = (0).ToString();
            }
            txtDonationOther.Text = (VB.Val(txtAnonymousAggregateInc.Text) - VB.Val(txtDonationChargable.Text)).ToString();
        }

        #endregion

        #region Set-Off_of_Current_years_losses
        /// <summary>
        /// Column 12 rows 1 to 4 and 6 to 8 are routed to the T2, T3 or TI boxes under the same
        /// tests as the business schedule, except that the exemption-list test is absent here.
        /// </summary>
        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Runs before any column 12 cell is read, so everything below sees the values it
            // leaves in the sheet.
            CGIntraSetoff();
            if (VB.Val(txtExmpIncomeUS1021.Text) > 0 | VB.Val(txtExmptIncomeUS1023C.Text) > 0)
            {
                txtT2STCG15Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value).ToString();
                txtT2STCG20Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value).ToString();
                txtT2STCG30Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value).ToString();
                txtT2STCGApp.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value).ToString();
                txtT2LTCG10Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value).ToString();
                txtT2LTCG125Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value).ToString();
                txtT2LTCG20Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value).ToString();
            }
            else if (string.Compare(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                txtT3STCG15Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value).ToString();
                txtT3STCG20Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value).ToString();
                txtT3STCG30Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value).ToString();
                txtT3STCGApp.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value).ToString();
                txtT3LTCG10Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value).ToString();
                txtT3LTCG125Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value).ToString();
                txtT3LTCG20Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value).ToString();
            }
            else
            {
                txtTISTCG15Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value).ToString();
                txtTISTCG20Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value).ToString();
                txtTISTCG30Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value).ToString();
                txtTISTCGApp.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value).ToString();
                txtTILTCG10Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value).ToString();
                txtTILTCG125Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value).ToString();
                txtTILTCG20Per.Text = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value).ToString();
            }

            // Fills column 1 of the current-year set-off sheet from fixed column 12 rows whatever
            // branch ran above. Row 2 goes to row 15 and row 7 to row 16, out of sequence with the
            // others.
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[15, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = VB.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            // The total covers rows 1 to 9, so rows 5 and 9 count here although they are copied
            // nowhere else.
            txtTotalCG.Text = (VB.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value) + VB.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)).ToString();
            Applicability_PartBTIB1();
        }
        #endregion

        #region Advance Tax
        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Starts at "0" so the total is rebuilt from scratch on every change and reads 0 when
            // the grid has no rows.
            txtTotalSATax.Text = "0";
            {
                int lastRow;
                // The checked subtraction and increment throw OverflowException on int overflow.
                // With NonEmptyRowCount 0, loopto is -1 and the loop does not run.
                int loopto = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
                for (lastRow = 0; lastRow <= loopto; lastRow = checked(lastRow + 1))
                {
                    // Accumulates through the text box: each pass parses the running total, adds
                    // column 4 of the row and writes it back. A cell reading "1,000" adds only 1,
                    // because VB.Val stops at the comma.
                    txtTotalSATax.Text = (VB.Val(txtTotalSATax.Text) + VB.Val(sprAdvanceTax_Sheet1.Cells[lastRow, 4].Value)).ToString();
                }
            }
        }
        #endregion
        #region txtTotalTCS
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Starts empty rather than "0". VB.Val reads the empty text as 0 for the first row,
            // but an empty grid leaves the box blank.
            txtTotalTCS.Text = "";
            {
                int lastRow;
                int loopto = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
                for (lastRow = 0; lastRow <= loopto; lastRow = checked(lastRow + 1))
                {
                    // Each row contributes both column 7 and column 8.
                    txtTotalTCS.Text = (VB.Val(txtTotalTCS.Text) + VB.Val(sprTCS_Sheet1.Cells[lastRow, 7].Value) + VB.Val(sprTCS_Sheet1.Cells[lastRow, 8].Value)).ToString();
                }
            }
        }
        #endregion

        #region TotalTDS(16A)
        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // As with the collected-tax total, the box stays blank when the grid has no rows.
            txtTDS16A.Text = "";
            {
                int lastRow;
                int loopto = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
                for (lastRow = 0; lastRow <= loopto; lastRow = checked(lastRow + 1))
                {
                    // Only column 9 of each row is summed.
                    txtTDS16A.Text = (VB.Val(txtTDS16A.Text) + VB.Val(sprTDS16A_Sheet1.Cells[lastRow, 9].Value)).ToString();
                }
            }
        }
        #endregion
    }
}
