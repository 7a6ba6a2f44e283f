/*
 * Builds a side-by-side check of a tax computation on the frmComputationDetails form. Column 2 of
 * its report sheet takes the figures typed into this form. Column 1 takes stored figures from the
 * first row of dtTaxDetails and from single-value queries run through Connect.Getsqlvalue, keyed
 * by the shared TPITRMod1 assessee number and assessment year. Rows whose two columns disagree are
 * painted red, with tolerances for a few rows. Finally a message label is built from the tax
 * regime choice, the exempt income, and any section 89A relief found on this form or in sprOS.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        /// <summary>
        /// The details form is shown and brought to the front before it is filled, and every write
        /// goes to its single My.MyProject.Forms instance. Cells and row colours that this method
        /// does not write keep whatever they held before.
        /// </summary>
        private void ComputationDetails()
        {
            // Trim removes only leading and trailing spaces, so a blank middle name leaves two
            // spaces between the first and last names.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Conversion.Val reads the leading number of the text and gives 0 for blank or
            // non-numeric text, so an empty box shows as 0 in column 2.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHouseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtBusinessIncome.Text);
            // Rows 3 to 9 and several later rows get an empty string in column 2, which Val later
            // reads as 0. Any nonzero column-1 figure in those rows therefore shows as a mismatch.
            // For example, a stored SpeculationProfit of 5000 in row 3 against this blank turns
            // row 3 red.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncom.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            // Column 2 of row 25 adds the 140B(1) amount typed on this form to the self-assessment
            // tax. This matches column 1, which is built from SAPaid, the 140B(1) query and
            // TaxPaidBeforeSA. For example, 3000 plus 1500 gives 4500.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            // The 140B(1) amount is added to the typed total tax paid as well.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            long num;
            short index;
            // Column 1 is filled only when dtTaxDetails has at least one row. Otherwise its cells
            // keep their earlier values, and the comparison below uses those.
            if (dtTaxDetails.Rows.Count > 0)
            {
                num = 0L;
                // Each stored field goes through IIf, so a DBNull column becomes 0 before Val
                // turns it into a double.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"]))));
                // Row 10 column 1 becomes OthIncome plus ClubbingIncome, reading back the cell
                // just written. The single other-income box in column 2 must therefore hold the
                // sum, or the row turns red.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"]))));
                // This field is converted to text instead of passing through IIf. A DBNull gives
                // an empty string, which Val reads as 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
                // Row 17 column 1 adds the income after set-off to the long-term gains after
                // set-off. For example, 450000 and 50000 give 500000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"]))));
                num = 0L;
                // The TCS total is summed from the TDSDetails rows for this assessee and year
                // whose TDSTCS column is 'TCS'. The query text is kept in the shared
                // TPITRMod1.strsql, which the later queries overwrite.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                // The query runs once for the DBNull test and again for the value. A DBNull result
                // becomes 0.
                num = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(Connect.Getsqlvalue(TPITRMod1.strsql, null))), 0, RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(Connect.Getsqlvalue(TPITRMod1.strsql, null)))))));
                // Row 22 gets the stored TDSTCS figure less the TCS sum, and row 23 gets the TCS
                // sum itself. For example, TDSTCS 12000 with TCS rows summing to 2000 gives 10000
                // in row 22 and 2000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])))) - num;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = num;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
                // num builds up row 25 column 1 in three steps: SAPaid rounded to a whole number,
                // then the 140B(1) payments from ITRUTaxDetails, then TaxPaidBeforeSA. The checked
                // casts throw OverflowException if a total leaves the long range.
                num = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"]))))));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
                num = checked((long)Math.Round(num + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
                // TaxPaidBeforeSA is turned into text before the DBNull test, so the test sees a
                // string and the Val branch supplies the number. An empty field gives 0.
                num = Conversions.ToLong(Operators.AddObject(num, RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = num;
                // Row 27 column 1 is the Taxdue stored in the ITRU table for this assessee and
                // year.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
            }
            // When the stored tax due is less than 10 above the typed one, including when it is
            // lower, column 2 is overwritten with column 1. The loop below then finds the two
            // equal. For example, stored 5008 against typed 5000 differs by 8, so column 2 becomes
            // 5008. Stored 5020 against 5000 is left as it is and turns red.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }
            // Row 28 follows the same rule: column 2 takes column 1's value unless column 1
            // exceeds it by 10 or more.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }
            bool flag = false;
            // Only rows up to NonEmptyRowCount - 1 are checked. With no non-empty rows the bound
            // is -1 and the loop does not run. The checked cast to short throws when there are
            // more than 32768 non-empty rows.
            short num1 = checked((short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1));
            index = 0;
            while (index <= num1)
            {
                // Row 17 allows a gap of up to 20 either way and is marked red only when the
                // difference in either direction exceeds 20. For example, 500000 against 500015
                // passes, while 500000 against 500025 turns red. Every other row turns red on any
                // difference between its two Val results.
                if (index == 17)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[index].BackColor = Color.Red;
                        flag = true;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[index].BackColor = Color.Red;
                        flag = true;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)index, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)index, 2].Value)))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[index].BackColor = Color.Red;
                    flag = true;
                }
                checked { ++index; }
            }
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // CompareString with false is an exact, case-sensitive match, so only "Yes" adds the
            // new-regime line. That assignment replaces the label text. Otherwise the label keeps
            // its earlier text, and the next line appends to it.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Assessee Opted New Tax Regime Calculation.\r\n";
            }
            // The exempt income line is always appended, showing 0 when the box is blank or
            // non-numeric.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text).ToString() + "\r\n";

            // flag is reused here to record whether any row of sprOS has "89A" in its first
            // column.
            flag = false;
            short num2 = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1));
            index = 0;
            while (index <= num2)
            {
                // ConditionalCompareObjectEqual with binary comparison matches only a cell value
                // of exactly "89A".
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[index, 0].Value, "89A", false))
                {
                    flag = true;
                }
                checked { ++index; }
            }
            // The Form 10EE reminder is appended when any of the three 89A boxes holds a nonzero
            // amount or an 89A row was found. The & and | operators evaluate every operand. For
            // example, if all three boxes are 0 but an 89A row is present, the reminder is still
            // added.
            if (!(Conversion.Val(txtSalNotified89A.Text) == 0.0 & Conversion.Val(txtIncreliefus89A.Text) == 0.0 & Conversion.Val(txtIncreliefus89AOS.Text) == 0.0) | flag == true)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
            }
        }
    }
}
