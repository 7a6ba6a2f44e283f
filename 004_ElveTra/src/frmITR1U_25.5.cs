/*
 * Fills a side-by-side comparison grid on the computation-details form and flags where the two
 * sides disagree. Column 2 takes figures typed on this form, and column 1 takes figures from the
 * first row of dtTaxDetails plus totals queried from the database. Rows whose two columns differ
 * are painted red; total income is allowed a tolerance of 20. Closing notes then warn about exempt
 * income and the relief forms that must be filed.
 */
using System;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {

        private void ComputationDetails()
        {

            // Only the outer spaces are trimmed. With an empty middle name, "A", "" and "B" become
            // "A  B" with two inner spaces.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Microsoft.VisualBasic.Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // The shared default instance is shown before its cells are filled, so every write
            // below lands on the visible form.
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Column 2 holds this form's own figures. Conversion.Val reads a leading number from
            // the text, so blank or non-numeric input becomes 0. Rows with no matching box here
            // are forced to 0.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHouseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG112A.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = 0;
            // Row 14 is written in neither column, so it keeps whatever the grid already holds.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            // Tax paid under 140B is added both to the self-assessment row and to the total-paid
            // row. This keeps column 2 comparable with column 1, whose row 25 also includes the
            // 140B(1) payments.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // Column 1 is written only when a saved record exists. Otherwise its cells keep their
            // prior contents, and the comparisons below run against those.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Each IIf turns a DBNull field into 0 before Val converts it, so missing database
                // values compare as zero.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SalIncome"]), 0, dtTaxDetails.Rows[0]["SalIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["HPIncome"]), 0, dtTaxDetails.Rows[0]["HPIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"]));
                // Two long-term gain fields are summed into row 8 so that they match the single
                // txtLTCG112A figure in column 2. For example, 40,000 + 10,000 gives 50,000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"])) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG125"]), 0, dtTaxDetails.Rows[0]["LTCG125"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"]));
                // Clubbing income is folded into the other-income row on top of the value just
                // written. The write on the previous line must therefore come first.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"]));
                // This field goes through ToString instead of the DBNull check. A null field
                // yields an empty string, which Val reads as 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPlusCess"]), 0, dtTaxDetails.Rows[0]["TaxPlusCess"]));
                // Total income here is income after set-off plus long-term gains after set-off.
                // Row 17 is the one row compared with a tolerance further below.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());

                long lngTotTCSCr = 0;
                // The assessment year has single quotes doubled before it is embedded in the query
                // text. The sum covers only rows tagged TCS.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' and TDSTCS='TCS'";
                // A null or empty sum becomes 0 through Val, then it is rounded to a whole number.
                lngTotTCSCr = System.Convert.ToInt64(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));

                // The stored TDSTCS figure is a combined total, so TCS is subtracted to leave TDS
                // alone. For example, 15,000 combined minus 3,000 TCS gives 12,000 in row 22 and
                // 3,000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lngTotTCSCr;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTotTCSCr;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());

                // Row 25 accumulates three parts, with rounding after each step: stored
                // self-assessment tax, the 140B(1) amounts from ITRUTaxDetails, and tax paid
                // before self-assessment. For example, 5,000 + 2,000 + 1,000 gives 8,000.
                long lngTotTaxPaidBeforeSA = System.Convert.ToInt64(Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' AND PaymentType = '140B(1)'";
                lngTotTaxPaidBeforeSA = System.Convert.ToInt64(Math.Round(lngTotTaxPaidBeforeSA + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                lngTotTaxPaidBeforeSA = System.Convert.ToInt64(Math.Round(lngTotTaxPaidBeforeSA + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngTotTaxPaidBeforeSA;
                // The tax due for column 1 comes directly from the ITRU table rather than from
                // dtTaxDetails.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }

            // The test is signed. Column 2 is overwritten with column 1 unless column 1 exceeds it
            // by 20 or more. For example, 1,010 against 1,000 gives 10, so the value is copied and
            // the row is not flagged. 1,000 against 1,500 gives -500, which is also copied. 1,030
            // against 1,000 stays as it is.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 20d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }
            // The same signed rule applies to the refund row. It must run before the loop below so
            // that the overwritten values count as matching.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 20d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            var iData = false;
            // The loop covers the grid's non-empty rows, with the count narrowed to a short. The
            // colouring only ever adds red; rows are never reset to another colour here.
            var loopTo = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
            for (short j = 0, loopTo1 = loopTo; j <= loopTo1; j++)
            {
                // Total income is flagged only when the two columns differ by more than 20 in
                // either direction. For example, 500,000 against 500,015 passes, while 500,030
                // turns the row red.
                if (j == 17)
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.Red;
                        iData = true;
                    }
                    else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.Red;
                        iData = true;
                    }
                }
                else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[j, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[j, 2].Value))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.Red;
                    iData = true;
                }
            }

            // The message text is replaced here, not appended, so earlier text on the label is
            // cleared before the optional notes are added.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text).ToString() + "\r\n";
            if (Conversion.Val(txtRelief89.Text) > 0d)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online.";
            }

            // The flag is reused to mean that an 89A row exists in the other-sources grid. The
            // field i starts at 0 and moves in step with iRow as the row index.
            iData = false;
            i = 0;
            for (int iRow = 0, loopTo2 = (sprOS_Sheet1.NonEmptyRowCount - 1); iRow <= loopTo2; iRow++)
            {
                // The comparison passes false for TextCompare, so it is a binary comparison. Only
                // the exact text "89A" in column 0 counts.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "89A", false))
                    iData = true;
                i = i + 1;
            }
            // The single | evaluates all four conditions. Any non-zero 89A amount, or any 89A row
            // found in the loop, adds the Form 10EE note.
            if (Conversion.Val(txtSalNotified89A.Text) != 0d | Conversion.Val(txtIncreliefus89A.Text) != 0d | Conversion.Val(txtIncreliefus89AOS.Text) != 0d | iData)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
            }
        }
    }
}
