/*
 * Fills the two-column comparison sheet on the computation details form and then flags the rows
 * where the columns disagree. Column 2 takes the current text boxes of this return form. Column 1
 * takes the first row of dtTaxDetails plus sums queried through Connect.Getsqlvalue, keyed by
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY. Each of those queries reuses the shared
 * TPITRMod1.strsql string. After small differences in the ITRU tax due and refund rows are
 * absorbed, any row whose two numbers differ is painted red, with a tolerance of 20 on the total
 * income row. Last, it builds the message label from the regime choice, the exempt income and any
 * section 89A relief.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_25 : Form
    {
        /// <summary>
        /// Shows the details form before filling it, so the sheet updates on screen. Every row
        /// index used below ties a sheet row to one income, deduction or tax figure, and the
        /// colouring loop depends on both columns being filled first.
        /// </summary>
        private void ComputationDetails()
        {
            // Trim only strips the outer spaces, so an empty middle name leaves two spaces inside,
            // e.g. "Ravi" + " " + "" + " " + "Kumar" gives "Ravi  Kumar".
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
            ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();


            // Reading values from Controls to Computation Details Page
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHouseIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtBusinessIncome.Text);
            // Rows set to an empty string still take part in the later comparison, where Val turns
            // "" into 0, so such a row turns red whenever its column 1 value is not zero.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = "";
            // Compared against column 1 of row 8, which adds the LTCG10 and LTCG125 fields
            // together.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG112A.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncom.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            // Self-assessment tax on screen is combined with the 140B amount so it lines up with
            // the database side of row 25, which adds the 140B(1) payments in the same way.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);

            // Column 1 is written only when a stored tax row exists; otherwise row 27 and the
            // others keep whatever the sheet already holds when the checks below read them.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Holds the summed TCS amount, which is moved out of the combined TDSTCS figure
                // into its own row.
                long lonTCS;

                // Each stored field goes through the same pattern: DBNull becomes 0, then Val
                // turns the value into a double.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
                // Two stored long-term gain fields are added so their total matches the single
                // on-screen box, e.g. 40000 + 15000 gives 55000.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])))) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG125"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG125"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"]))));
                // Reads back the other-income value just written and adds ClubbingIncome, so row
                // 10 holds OthIncome plus ClubbingIncome, e.g. 8000 + 2000 = 10000.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"]))));
                // This field skips the DBNull check: a DBNull's ToString gives an empty string,
                // which Val turns into 0.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
                // Total income on the stored side is income after set-off plus long-term gains
                // after set-off, and row 17 is then checked with a tolerance.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"]))));
                lonTCS = 0L;
                // The AY value has its single quotes doubled before it is placed in the SQL text,
                // while the assessee number is joined in as it is.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' and TDSTCS='TCS'";
                // A sum over no matching rows comes back as DBNull, which is mapped to 0 here.
                lonTCS = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // The stored field combines TDS and TCS, so the TCS sum is taken off to split
                // them, e.g. TDSTCS 12000 with a TCS sum of 2000 puts 10000 in row 22 and 2000 in
                // row 23.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])))) - lonTCS;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lonTCS;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
                // Math.Round on a double rounds halves to the even neighbour, so 2.5 becomes 2
                // before the cast to long.
                var lonTaxSA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])))));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' AND PaymentType = '140B(1)'";
                // If the 140B(1) sum comes back as DBNull, ToString gives "" and Val gives 0, so
                // lonTaxSA keeps its value.
                lonTaxSA = (long)Math.Round(lonTaxSA + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                // Adds the tax paid before self-assessment, making row 25 equal to SAPaid plus the
                // 140B(1) payments plus TaxPaidBeforeSA.
                lonTaxSA = Conversions.ToLong(Operators.AddObject(lonTaxSA, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0,  Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lonTaxSA;
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
                // Stored ITRU tax due is read straight from the ITRU table rather than from
                // dtTaxDetails.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }

            // The test is column 1 minus column 2 below 10, so it also holds when column 2 is
            // larger. Whenever it holds, column 2 is overwritten with column 1 and the loop sees
            // the row as equal. For example, 1005 against 1000 gives 5, so column 2 becomes 1005;
            // 1500 against 1000 gives 500, so the row stays as it is and is later painted red.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10d)
            {
                // ITRU Credit Returned is waved if it is upto Rs 10/-
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }

            // Row 28 uses the same one-sided test against 10, and column 1 of row 28 is not set in
            // this method, so the comparison uses whatever that cell already holds.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10d)
            {
                // Refund Rounded off to nearest value excess less than Rs 10 hence only Refund printed
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }

            // Set when any compared row is painted red; it is reset further down and reused for
            // the 89A check.
            var blnMtch = false;

            short i;
            // Scans from row 0 up to the last non-empty row. The count is converted to short,
            // which matches the type of the loop variable.
            short loopTo = Conversions.ToShort(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1L);
            for (i = 0; i <= loopTo; i++)
            {
                // Total income alone gets a tolerance instead of an exact match. The two branches
                // together test whether the absolute difference is above 20.
                if (i == 17)
                {
                    // Example: 100025 on screen against 100000 stored gives 25, which is above 20,
                    // so the row turns red; 100015 gives 15 and the row keeps its colour.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20d)
                    {
                        // Allowing a purposeful maximum diff of Rs 20 between the total income of undertsood and that of calculated
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                        blnMtch = true;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20d)
                    {
                        // Allowing a purposeful maximum diff of Rs 20 between the total income of undertsood and that of calculated
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                        blnMtch = true;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)))
                {
                    // Every other row needs an exact numeric match after Val, so a difference of
                    // even 1 paints it red. Rows that match keep whatever colour they already
                    // have.
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                    blnMtch = true;
                }
            }

            ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // CompareString with textCompare false is a binary comparison, so only the exact text
            // "Yes" adds the new regime line.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Assessee Opted New Tax Regime Calculation.\r\n";
            }

            // Appends to the label's current text rather than replacing it, so when the regime is
            // not "Yes" the exempt income line follows whatever text the label already has.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text += "\r\n";

            // The flag is reused here to record whether any row of the other-sources sheet is
            // coded 89A.
            blnMtch = false;
            short loopTo1 = Conversions.ToShort(sprOS_Sheet1.NonEmptyRowCount - 1L);
            for (i = 0; i <= loopTo1; i++)
            {
                // The comparison is case-sensitive, so only the exact text "89A" in column 0 sets
                // the flag.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "89A", false))
                {
                    blnMtch = true;
                }
            }

            // The non-short-circuit | evaluates every operand. A nonzero value in any of the three
            // 89A boxes, or an 89A row in the other-sources sheet, is enough to add the Form 10EE
            // reminder.
            if (Conversion.Val(txtSalNotified89A.Text) != 0d | Conversion.Val(txtIncreliefus89A.Text) != 0d | Conversion.Val(txtIncreliefus89AOS.Text) != 0d | (blnMtch == true))
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text += "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
            }
        }
    }
}
