/*
 * Fills a side-by-side check report on the frmComputationDetails form, clears this ITR form's
 * spreadsheets and controls, and reads a return file when the form closes. ComputationDetails
 * writes column 2 of the report from this form's text boxes and column 1 from the first row of
 * dtTaxDetails plus a TCS total queried from TDSDetails. It then turns rows red where the two
 * columns disagree and builds a message about exempt income and relief forms. ClearForm resets
 * fixed-layout sheets in place, rebuilds growable sheets with blank rows, and clears the text of
 * every tab page's controls. The closing handler depends on dtAssesseeInfo holding at least one
 * row.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// Column 2 must be filled before column 1, because the tolerance steps for rows 27 and 28
        /// read both columns and may overwrite column 2. The colouring loop then compares the
        /// finished values.
        /// </summary>
        private void ComputationDetails()
        {
            // Trim only strips the ends, so an empty middle name leaves a double space inside: "A"
            // + " " + "" + " " + "B" gives "A  B".
            MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // The cells are written after Show, so the report is filled on the form already on
            // screen.
            MyProject.Forms.frmComputationDetails.Show();
            MyProject.Forms.frmComputationDetails.BringToFront();
            // Conversion.Val reads the leading numeric part and returns 0 for non-numeric text, so
            // "12abc" gives 12 and an empty box gives 0. Rows with no matching text box get a
            // fixed 0, and row 14 is not written at all.
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHouseIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 0;
            // Row 8 here comes from one text box, while column 1 of the same row adds the LTCG10
            // and LTCG125 fields together.
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG112A.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = 0;
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
           // Column 1 is written only when dtTaxDetails has a row, and only row 0 is read. With no
           // rows, column 1 keeps whatever values the report already holds, and the checks below
           // run against those.
           if (dtTaxDetails.Rows.Count > 0) {
                // Holds SAPaid plus TaxPaidBeforeSA as a rounded whole number for row 25.
                long in_Pub_ExTaxLiab = 0L;
               // Each IIf turns a DBNull field into 0 before Val. IIf evaluates both branches,
               // which here only means reading the field twice.
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
               // Two capital-gain fields share row 8, e.g. LTCG10 = 40000 and LTCG125 = 10000 give
               // 50000.
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])))) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG125"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG125"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"]))));
               // Row 10 is rebuilt from the value just written plus ClubbingIncome, e.g. OthIncome
               // 8000 + ClubbingIncome 2000 = 10000.
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"]))));
               // A few fields use ToString instead of the IIf guard. DBNull.ToString returns an
               // empty string, which Val turns into 0, so the result matches.
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxPlusCess"]))));
               // Row 17 is the sum of the two after-set-off fields and is the one row given a
               // tolerance in the colouring loop.
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                long tcsClaimed = 0L;
               // Sums AmountClaimed over TCS rows for this assessee and year. Single quotes in the
               // year are doubled so the literal stays closed; the assessee number is joined in as
               // it is.
               TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' and TDSTCS='TCS'";
               // The sum is read as text, parsed with Val and rounded with Math.Round's default
               // to-even rule (2.5 becomes 2). The checked cast throws OverflowException if the
               // value does not fit in a long.
               tcsClaimed = checked((long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
               // The combined TDSTCS field is split into two rows. For example, TDSTCS 5000 with
               // 1200 claimed as TCS gives row 22 = 3800 and row 23 = 1200.
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - tcsClaimed;
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = tcsClaimed;
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
               // Each step rounds to a whole number, e.g. SAPaid 1000.4 gives 1000, then adding
               // TaxPaidBeforeSA 250.6 gives round(1250.6) = 1251.
               in_Pub_ExTaxLiab = checked((long)System.Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
               in_Pub_ExTaxLiab = checked((long)System.Math.Round(in_Pub_ExTaxLiab + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = in_Pub_ExTaxLiab;
                double calculatedTaxLiability2 = 0.0;
                // The sign of TaxOrRefund picks the row. 1500 puts 1500 in row 27 and 0 in row 28,
                // and -1500 puts 0 in row 27 and -1500 in row 28, keeping the minus sign. A zero
                // value gives 0 to both rows.
                calculatedTaxLiability2 = Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString());
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(calculatedTaxLiability2 >= 0, calculatedTaxLiability2, 0));
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(calculatedTaxLiability2 <= 0, calculatedTaxLiability2, 0));
            }
            // The difference is signed, so any column-2 value above column 1 also passes and is
            // replaced. With column 1 = 1000, a column 2 of 1015 or 5000 becomes 1000, while a
            // column 2 of 970 (difference 30) is kept.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 20.0) {
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }

            // Row 28 follows the same rule as row 27. Once copied, the two cells are equal, so the
            // loop below marks these rows red only when column 1 exceeds column 2 by 20 or more.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 20.0)
            {
               MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }

            // The loop walks every non-empty report row and only ever sets red; no row is set back
            // to another colour here.
            for (short row = 0; row <= System.Convert.ToInt16(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); row = (short) System.Convert.ToInt16(row + 1))
            {
                if (row == 17)
                {
                    // Row 17 allows a gap of up to 20 either way. Column 2 = 10030 against column
                    // 1 = 10000 differs by 30 and turns red, while a gap of 15 stays unmarked.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20.0)
                    {
                       // A gap of more than 20 with column 2 larger turns row 17 red.
                       MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20.0)
                    {
                       // The mirror case turns row 17 red when column 1 is larger by more than 20.
                       MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value)))
                {
                   // Every other row must match exactly after Val, so even a difference of 1 turns
                   // it red.
                   MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                }
            }

            // Assignment replaces any earlier message, and the following lines append to it.
            MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(txtExemptOth.Text)).ToString() + "\r\n";
            if (Conversion.Val(txtRelief89.Text) > 0.0)
            {
               // The Form 10E reminder is added only for a positive relief amount, so zero or
               // negative text adds nothing.
               MyProject.Forms.frmComputationDetails.lblOthMsg.Text += "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online.";
            }

            // Declared the variable to check schedule 10EE filled

            bool schedule89A = false;

            // The bound is NonEmptyRowCount minus one, so an empty sheet gives -1 and the loop
            // body never runs.
            int loopTo7 = (int)Math.Round(unchecked(sprOS_Sheet1.NonEmptyRowCount) - 1.0);
            // The class field i is the loop counter, so it keeps the last index plus one after the
            // loop ends. The scan does not stop at the first match.
            for (this.i = 0; this.i <= loopTo7; this.i = checked(this.i + 1))
            {
                // The final false requests a binary, case-sensitive comparison, so a cell must
                // hold exactly "89A" to set the flag.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[this.i, 0].Value, "89A", false))
                {
                    schedule89A = true;
                }
            }

            // 10EE Checking 
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(txtSalNotified89A.Text)) != 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(txtIncreliefus89A.Text)) != 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(txtIncreliefus89AOS.Text)) != 0.0 | schedule89A)
            {
               // The condition uses non-short-circuit |, so all three text boxes are parsed before
               // the flag is tested. Any one non-zero value, or an "89A" row, adds this reminder.
               MyProject.Forms.frmComputationDetails.lblOthMsg.Text += "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
            }
        }
        /// <summary>
        /// Uses two reset styles. ClearRange wipes the used area of sheets whose rows stay in
        /// place, and setting RowCount to 0 and then to a small number drops all rows and leaves
        /// that many empty ones.
        /// </summary>
        private void ClearForm()
        {
           // The range is sized by the current non-empty row and column counts, so cells beyond
           // the used area are not touched.
           sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, true);
           sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, true);
           sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, true);
           // TCS, 26QC and tax-payment sheets are rebuilt with two blank rows, while the other
           // rebuilt sheets get one.
           sprTCS_Sheet1.RowCount = 0;
           sprTCS_Sheet1.RowCount = 2;
           sprTDS26QC_Sheet1.RowCount = 0;
           sprTDS26QC_Sheet1.RowCount = 2;
           sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
           sprTxPayment_Sheet1.RowCount = 0;
           sprTxPayment_Sheet1.RowCount = 2;
           sprSal89A_Sheet1.RowCount = 0;
           sprSal89A_Sheet1.RowCount = 1;
           spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, true);
           spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, true);
           spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, true);
           spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, true);
           sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, true);
           sprSalAllowance_Sheet1.RowCount = 0;
           sprSalAllowance_Sheet1.RowCount = 1;
           sprOS_Sheet1.RowCount = 0;
           sprOS_Sheet1.RowCount = 1;
           sprExemptIncome_Sheet1.RowCount = 0;
           sprExemptIncome_Sheet1.RowCount = 1;
           spr80GGA_Sheet1.RowCount = 0;
           spr80GGA_Sheet1.RowCount = 1;
           // This sheet keeps its rows, and only columns 1 to 5 of row 0 are blanked, so column 0
           // is left as it is.
           sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
           sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
           sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
           sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
           sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
           spr80GGC_Sheet1.ClearRange(0, 0, spr80GGC_Sheet1.NonEmptyRowCount, spr80GGC_Sheet1.NonEmptyColumnCount, true);
           spr80DD_Sheet1.ClearRange(0, 0, spr80DD_Sheet1.NonEmptyRowCount, spr80DD_Sheet1.NonEmptyColumnCount, true);
           spr80U_Sheet1.ClearRange(0, 0, spr80U_Sheet1.NonEmptyRowCount, spr80U_Sheet1.NonEmptyColumnCount, true);
           spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
           sprHPInterest_Sheet1.RowCount = 0;
           sprHPInterest_Sheet1.RowCount = 1;
           sprInt80E_Sheet1.RowCount = 0;
           sprInt80E_Sheet1.RowCount = 1;
           sprInt80EE_Sheet1.RowCount = 0;
           sprInt80EE_Sheet1.RowCount = 1;
           sprInt80EEA_Sheet1.RowCount = 0;
           sprInt80EEA_Sheet1.RowCount = 1;
           sprInt80EEB_Sheet1.RowCount = 0;
           sprInt80EEB_Sheet1.RowCount = 1;
           spr80DHealthIns1a_Sheet1.RowCount = 0;
           spr80DHealthIns1a_Sheet1.RowCount = 1;
           spr80DHealthIns1b_Sheet1.RowCount = 0;
           spr80DHealthIns1b_Sheet1.RowCount = 1;
           spr80DHealthIns2b_Sheet1.RowCount = 0;
           spr80DHealthIns2b_Sheet1.RowCount = 1;
           spr80DHealthIns2a_Sheet1.RowCount = 0;
           spr80DHealthIns2a_Sheet1.RowCount = 1;
            // Only column 1 of the HRA sheet is blanked, so its other columns keep their contents.
            short loopTo = System.Convert.ToInt16(sprHRACalculation_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i = checked((short)(i + 1)))
            {
               sprHRACalculation_Sheet1.Cells[i, 1].Text = "";
            }

            // This is the hand-written form of a foreach over the tab pages, disposing the
            // enumerator in finally if it supports IDisposable.
            IEnumerator enumerator = default;
            try
            {
                enumerator = ITRTab.TabPages.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    object obj = (TabPage)enumerator.Current;
                    // ClearControlText takes an object by ref, so each page goes through a local
                    // object variable.
                    TPITRMod1.ClearControlText(ref obj);
                    // The result is cast back to TabPage and discarded, which throws
                    // InvalidCastException if the call replaced it with something else.
                    _ = (TabPage)obj;
                }
            }
            finally
            {
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
        }
        /// <summary>
        /// Reads the return file named by File_No from the first assessee row. An empty
        /// dtAssesseeInfo makes Rows[0] throw IndexOutOfRangeException, and e.Cancel is never set,
        /// so the close goes ahead.
        /// </summary>
        private void frmITR1_FormClosing(object sender, FormClosingEventArgs e)
        {
            var writer = new clsReturnFile();
            writer.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
    }
}
