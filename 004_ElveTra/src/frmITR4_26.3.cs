/*
 * Builds a side-by-side check of an income tax computation on the computation-details form. Column
 * 2 of its sheet takes the figures typed on this form. Column 1 takes the first row of
 * dtTaxDetails, plus a summed TCS amount read from the database. Payable and refund differences
 * under 10 are then closed, and every differing row up to the sheet's last non-empty row is
 * painted red. Finally the form's message label gets a regime note and the exempt income figure.
 */
using System;
using System.Data;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4_26
    {
        /// <summary>
        /// Reads one column of a stored row, turning DBNull into 0 before Val parses it, so a
        /// missing value compares as zero.
        /// </summary>
        private static double ValOf(DataRow row, string column)
        {
            object value = row[column];
            return Conversion.Val(Information.IsDBNull(value) ? 0 : value);
        }

        private void ComputationDetails()
        {
            var frm = My.MyProject.Forms.frmComputationDetails;
            var sheet = frm.sprComputationReport_Sheet1;

            frm.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            frm.Show();
            frm.BringToFront();

            // Column 2: figures as entered on this form
            sheet.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            sheet.Cells[1, 2].Value = Conversion.Val(txtTotalHousePropIncome.Text);
            sheet.Cells[2, 2].Value = Conversion.Val(txtBusinessIncome.Text);
            sheet.Cells[8, 2].Value = Conversion.Val(txtLTCG112A.Text);
            sheet.Cells[10, 2].Value = Conversion.Val(txtOtherIncom.Text);
            sheet.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
            sheet.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
            sheet.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
            sheet.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            sheet.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            sheet.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            sheet.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
            sheet.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text);
            sheet.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            sheet.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // Rows with no matching field on this form get empty text, which Val reads as 0, so
            // they turn red whenever the stored figure is nonzero.
            foreach (int blankRow in new[] { 3, 4, 5, 6, 7, 9, 11, 12, 13, 15, 18, 19, 20 })
            {
                sheet.Cells[blankRow, 2].Value = "";
            }

            // Column 1: figures from the stored tax computation
            if (dtTaxDetails.Rows.Count > 0)
            {
                DataRow row = dtTaxDetails.Rows[0];

                sheet.Cells[0, 1].Value = ValOf(row, "SalIncome");
                sheet.Cells[1, 1].Value = ValOf(row, "HPIncome");
                sheet.Cells[2, 1].Value = ValOf(row, "BussIncome");
                sheet.Cells[3, 1].Value = ValOf(row, "SpeculationProfit");
                sheet.Cells[4, 1].Value = ValOf(row, "SpecifiedProfit");
                sheet.Cells[5, 1].Value = ValOf(row, "STCG111A");
                sheet.Cells[6, 1].Value = ValOf(row, "STCG30");
                sheet.Cells[7, 1].Value = ValOf(row, "STCGOther");
                sheet.Cells[8, 1].Value = ValOf(row, "LTCG10") + ValOf(row, "LTCG125");
                sheet.Cells[9, 1].Value = ValOf(row, "LTCG20");
                sheet.Cells[10, 1].Value = ValOf(row, "OthIncome") + ValOf(row, "ClubbingIncome");
                sheet.Cells[11, 1].Value = ValOf(row, "CasualIncome");
                sheet.Cells[12, 1].Value = ValOf(row, "RaceHorsesProfit");
                sheet.Cells[16, 1].Value = ValOf(row, "DeductibleAmtTotal");
                sheet.Cells[17, 1].Value = ValOf(row, "IncomeAfterSetOff") + ValOf(row, "LTCGAfterSetOff");
                sheet.Cells[21, 1].Value = ValOf(row, "TaxPlusCess");

                // Sums the TCS entries for the assessee and assessment year held in the shared
                // module fields; the year text is concatenated straight into the SQL.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                object tcsValue = Connect.Getsqlvalue(TPITRMod1.strsql, null);
                long tcsAmount = Information.IsDBNull(tcsValue) ? 0L : Conversions.ToLong(Conversion.Val(tcsValue));
                // The stored TDSTCS figure covers both kinds, so the TCS sum is taken out to leave
                // TDS alone, e.g. 15000 stored and 2000 TCS give 13000 and 2000.
                sheet.Cells[22, 1].Value = ValOf(row, "TDSTCS") - tcsAmount;
                sheet.Cells[23, 1].Value = tcsAmount;
                sheet.Cells[24, 1].Value = ValOf(row, "AdvTaxPaid");

                // The checked cast throws OverflowException for an amount outside the long range
                // rather than wrapping.
                long selfAssessmentPaid = checked((long)Math.Round(ValOf(row, "SAPaid")));
                // ToString on a DBNull gives empty text, which Val reads as 0.
                selfAssessmentPaid = Conversions.ToLong(selfAssessmentPaid + Conversion.Val(row["TaxPaidBeforeSA"].ToString()));
                sheet.Cells[25, 1].Value = selfAssessmentPaid;

                double taxOrRefund = ValOf(row, "TaxOrRefund");
                // The sign picks the row: a positive result goes to payable, a negative one stays
                // negative in refund, and zero puts 0 in both.
                sheet.Cells[27, 1].Value = taxOrRefund >= 0d ? (object)taxOrRefund : 0;
                sheet.Cells[28, 1].Value = taxOrRefund <= 0d ? (object)taxOrRefund : 0;
            }

            // Small rounding differences in tax payable and refund are ignored
            if (Math.Abs(Conversion.Val(sheet.Cells[27, 1].Value) - Conversion.Val(sheet.Cells[27, 2].Value)) < 10d)
            {
                sheet.Cells[27, 2].Value = Conversion.Val(sheet.Cells[27, 1].Value);
            }
            if (Math.Abs(Conversion.Val(sheet.Cells[28, 1].Value) - Conversion.Val(sheet.Cells[28, 2].Value)) < 10d)
            {
                sheet.Cells[28, 2].Value = Conversion.Val(sheet.Cells[28, 1].Value);
            }

            int lastRow = checked(sheet.NonEmptyRowCount - 1);
            for (int rowIndex = 0; rowIndex <= lastRow; rowIndex++)
            {
                double stored = Conversion.Val(sheet.Cells[rowIndex, 1].Value);
                double entered = Conversion.Val(sheet.Cells[rowIndex, 2].Value);
                // Total income is allowed a gap of up to 20 either way, so 100020 against 100000
                // stays unflagged while 100021 turns red; every other row must match exactly.
                if (rowIndex == 17)
                {
                    if (entered - stored > 20d || stored - entered > 20d)
                    {
                        sheet.Rows[rowIndex].BackColor = Color.Red;
                    }
                }
                else if (stored != entered)
                {
                    sheet.Rows[rowIndex].BackColor = Color.Red;
                }
            }

            frm.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // When the regime is not "Yes", the label keeps its earlier text and the exempt income
            // line is appended to it.
            if (cboNewTaxRegime.Text == "Yes")
            {
                frm.lblOthMsg.Text = "Assessee Opted New Tax Regime Calculation.\r\n";
            }
            frm.lblOthMsg.Text = frm.lblOthMsg.Text + "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text).ToString() + "\r\n";
        }
    }
}
