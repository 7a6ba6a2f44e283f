/*
 * Builds a side-by-side computation report and a list of warnings for the assessee loaded in this
 * form, and writes both into the default frmComputationDetails instance. Column 2 of the report
 * sheet is filled from this form's text boxes and schedule grids. Column 1 is filled from the
 * first row of dtTaxDetails plus a few database lookups keyed by TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY. Rows whose two columns disagree are then tinted light pink, with row 17 allowed
 * a tolerance. Finally a message listing empty schedules and audit-report totals that exceed
 * matching Schedule OI amounts is placed in the report form's lblOthMsg, and TPITRMod1.strsql is
 * left holding the last query run.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR6U_25
    {
        /// <summary>
        /// Fills the report in a fixed order: current values in column 2, stored values in column 1
        /// (only when dtTaxDetails has a row), tolerance adjustments on rows 27 and 28,
        /// highlighting, then the message. The highlighting pass must stay after both columns are
        /// written, because it reads them back from the sheet.
        /// </summary>
        private void ComputationDetails()
        {
            // The name is trimmed of leading and trailing spaces before it is shown as the report
            // heading.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(this.txtAssesseeName.Text);
            // The report form is shown before its cells are filled; every later write targets the
            // same instance from My.MyProject.Forms, so the values land on the visible form.
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Conversion.Val turns blank or non-numeric text into 0, so an empty txtHPIncome falls
            // through to txtHousePropIncome. Example: txtHPIncome "" and txtHousePropIncome
            // "45000" put 45000 in row 1.
            if (Conversion.Val(this.txtHPIncome.Text) == 0.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(this.txtHousePropIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(this.txtHPIncome.Text);
            }
            // Row 2 is taken straight from the business schedule grid, with no text-box override.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value);
            // A non-zero speculative-profit text box wins; otherwise the value is chosen from the
            // business schedule and its set-off sheet.
            if (Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) == 0.0)
            {
                // Uses the non-short-circuit &, so both cells are read even when the first test
                // fails. When both cells are negative, the [113,5] amount is shown as it is.
                if (Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0 & Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value) < 0.0)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value);
                }
                else if (Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0 & Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value) > 0.0)
                {
                    // Reached only when [107,5] is negative and [113,5] is positive, and the
                    // figure then comes from the set-off grid. If [113,5] is exactly 0, neither
                    // test holds and the final branch shows 0.
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(this.sprBPSetOff_Sheet1.Cells[4, 4].Value);
                }
                else
                {
                    // Covers every remaining case, including a non-negative [107,5], and shows
                    // [113,5] unchanged.
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value);
                }
            }
            else
            {
                // A non-zero text box value is used directly, whatever the schedule cells hold.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(this.txtPFFromSpeculativeBusiness.Text);
            }
            // Same pattern for the specified-business row: a non-zero text box is used directly.
            if (Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) == 0.0)
            {
                // Only the sign of [107,5] decides here: a negative value takes the set-off grid
                // at [5,4], otherwise the schedule cell [120,5] is used.
                if (Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(this.sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value);
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(this.txtPFFromSpecifiedBusiness.Text);
            }
            // When the text box is zero, the row shows the negated figure from row 11 of the
            // capital gains set-off sheet, so a positive 5000 there appears as -5000. The same
            // rule repeats for each capital gains row below, each reading a different column of
            // row 11.
            if (Conversion.Val(this.txtSTCG15Per.Text) == 0.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(this.txtSTCG15Per.Text);
            }
            if (Conversion.Val(this.txtSTCG20Per.Text) == 0.0)
            {
                // This gain is written to report row 29 rather than the next row, so the report
                // rows do not follow the order of these blocks.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(this.txtSTCG20Per.Text);
            }
            if (Conversion.Val(this.txtSTCG30Per.Text) == 0.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(this.txtSTCG30Per.Text);
            }
            if (Conversion.Val(this.txtSTGCAppRate.Text) == 0.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(this.txtSTGCAppRate.Text);
            }
            if (Conversion.Val(this.txtLTCG15Per.Text) == 0.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(this.txtLTCG15Per.Text);
            }
            if (Conversion.Val(this.txtLTCG125Per.Text) == 0.0)
            {
                // Like the row 29 block above, this one writes out of sequence, to report row 30,
                // reading column 9 of the set-off row.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(this.txtLTCG125Per.Text);
            }
            if (Conversion.Val(this.txtLTCG20Per.Text) == 0.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(this.txtLTCG20Per.Text);
            }
            // Rows 10 through 27 of column 2 are copied from the totals text boxes; row 19 is not
            // written here.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(this.txtIncomeFrmOthSrc.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(this.txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(this.txtRaceHorseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(this.txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(this.txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(this.txtSplIncome.Text);
            // Row 16 is the sum of two deduction boxes; for example, 150000 and 20000 give 170000.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(this.txtDeductionChapVIA.Text) + Conversion.Val(this.txtDeduction10A.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(this.txtBalanceTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(this.txtAgriIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(this.txtLossesOfCrYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(this.txtNetTaxLiability.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(this.txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(this.txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(this.txtAdvTaxPaid.Text);
            // The 140B amount is added both to self-assessment tax in row 25 and to total taxes
            // paid in row 26, so each includes it.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(this.txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(this.txtTotalTaxesPaid.Text) + Conversion.Val(this.txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(this.txtITRUTaxDue.Text);
            // tcs and sa start at 0 and stay 0 if dtTaxDetails has no rows; sa is reused later as
            // the working total for the audit-report checks.
            var tcs = default(long);
            var sa = default(long);
            // Each single quote in the assessment year is doubled so the value can sit inside the
            // quoted SQL literals below; for example, a'b becomes a''b.
            var ay = Strings.Replace(TPITRMod1.strAY, "'", "''");
            // Column 1 is filled only when a stored row exists; otherwise it keeps whatever the
            // sheet already held.
            if (this.dtTaxDetails.Rows.Count > 0)
            {
                // Interaction.IIf evaluates both arguments and returns 0 for a DBNull field, which
                // Conversion.Val passes through as 0.0; non-null values are parsed by Val.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SalIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["HPIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["BussIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpeculationProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG111A"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCG30"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["STCGOther"]))));
                // These two fields skip the DBNull test. DBNull converts to an empty string, which
                // Val reads as 0, so the result is the same.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["STCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["LTCG125"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG10"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["LTCG20"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["OthIncome"]))));
                // Adds ClubbingIncome onto the OthIncome already written to the same cell, so this
                // line must follow the previous one. Example: 30000 plus 5000 gives 35000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["ClubbingIncome"]))));
                // Row 11 column 1 reads the same text box as column 2, so the two compare equal
                // and the row is not tinted.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(this.txtIncSplRate.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
                // Row 17 combines two stored fields; for example, 800000 and 50000 give 850000.
                // This row is later compared with a tolerance of 20 instead of exact equality.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(this.dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(this.dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["AgriIncome"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["AgriIncome"]))));
                // Like row 11, row 20 takes both columns from the same text box.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(this.txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["TaxAftRelief"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["TaxAftRelief"]))));
                // Sums only the TCS entries in TDSDetails for this assessee and year, so the
                // combined stored figure can be split.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + ay + "' and TDSTCS='TCS'";
                // A null sum becomes 0. The query is sent twice, once for the null test and once
                // for the value, and the result is converted to long.
                tcs = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // The stored TDSTCS total includes TCS, so subtracting tcs leaves TDS alone.
                // Example: 12000 stored and 2000 TCS give 10000 in row 22 and 2000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["TDSTCS"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["TDSTCS"])))) - tcs;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = tcs;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
                // checked makes the conversion throw OverflowException if the rounded amount is
                // outside the long range; Math.Round rounds halves to the nearest even number.
                sa = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SAPaid"])), 0, RuntimeHelpers.GetObjectValue(this.dtTaxDetails.Rows[0]["SAPaid"]))))));
                // Adds the ITRU payments of type 140B(1) for the same assessee and year, matching
                // txtITRUTax140B added into column 2 rows 25 and 26.
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + ay + "' AND PaymentType = '140B(1)'";
                sa = checked((long)Math.Round(sa + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                // Adds the stored TaxPaidBeforeSA. Example: SAPaid 5000, a 140B(1) total of 1500
                // and 0 here give 6500 in row 25.
                sa = Conversions.ToLong(Operators.AddObject(sa, Interaction.IIf(Information.IsDBNull(this.dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(this.dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = sa;
                // Row 27 column 1 takes the tax due stored in the ITRU table for this assessee and
                // year.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + ay + "'";
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }
            // When the stored tax due exceeds the current one by less than 10, or is lower, column
            // 2 is overwritten with column 1 so the row matches. Example: 1005 stored against 1000
            // current differ by 5, so 1005 is shown in both; 900 stored against 1000 current also
            // puts 900 in both.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }
            // Same rule for row 28, comparing whatever its two cells hold at this point.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10.0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }
            // checked makes the short casts throw OverflowException if the sheet has more
            // non-empty rows than a short can index.
            checked
            {
                // lastRow is computed once, and a NonEmptyRowCount of 0 gives -1, so the loop body
                // does not run.
                var lastRow = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
                for (short row = 0; row <= lastRow; row++)
                {
                    // Row 17 is tinted only if the two columns differ by more than 20 either way;
                    // for example, 850000 against 850015 leaves it plain.
                    if (row == 17)
                    {
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20.0)
                        {
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = System.Drawing.Color.LightPink;
                        }
                        else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20.0)
                        {
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = System.Drawing.Color.LightPink;
                        }
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value)))
                    {
                        // Every other row is tinted on any difference between the numeric values
                        // of its two columns. This pass only sets the colour and does not clear it
                        // on rows that match.
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = System.Drawing.Color.LightPink;
                    }
                }
            }
            // The message is built in order: audit status, exempt income, empty schedules, then
            // audit-report mismatches.
            var msg = "";
            // A blank auditor name, compared with binary comparison, marks the return as
            // non-audited; a name made only of spaces does not count as blank here.
            if (Operators.CompareString(this.txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
            {
                msg = "This Return is Non-Audited." + "\r\n";
            }
            // Conversion.Val of the exempt income text box is embedded in the message, so
            // non-numeric text appears as 0.
            msg = msg + "Total Exempt Income Rs. " + Conversion.Val(this.txtISchEITotal.Text) + "\r\n\r\n";
            msg += "List of Schedule not filled......" + "\r\n\r\n";
            checked
            {
                // schUD becomes 1 once any row of Schedule UD has a non-zero value in column 1 or
                // 3, and nothing in the loop resets it.
                short schUD = 0;
                var lastUDRow = (short)(this.sprSchUD_Sheet1.NonEmptyRowCount - 1);
                for (short row = 0; row <= lastUDRow; row++)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 1].Value)) != 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchUD_Sheet1.Cells[row, 3].Value)) != 0.0)
                    {
                        schUD = 1;
                    }
                }
                // Schedule UD is listed only when every scanned row had zero or non-numeric values
                // in both columns.
                if (schUD == 0)
                {
                    msg += "# Schedule UD: Unabsorbed Depreciation and Allowance under section 35(4)." + "\r\n\r\n";
                }
                // For these schedules, a grid counts as filled when it has any non-empty row.
                if (this.sprSch10AA_Sheet1.NonEmptyRowCount == 0)
                {
                    msg += "# Schedule 10AA: Deduction under section 10A & 10AA." + "\r\n\r\n";
                }
                if (this.sprBBS_Sheet1.NonEmptyRowCount == 0)
                {
                    msg += "# Schedule BBS: Details of tax on distributed income of a domestic company on buy back of shares, not listed on stock exchange." + "\r\n\r\n";
                }
                // FSI and TR are reported together, and only when both grids are empty.
                if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchdTR_Sheet1.NonEmptyRowCount == 0)
                {
                    msg += "# Schedule FSI and TR: Details of Income from outside India and tax relief." + "\r\n\r\n";
                }
                if (this.sprPTI_Sheet1.NonEmptyRowCount == 0)
                {
                    msg += "# Schedule PTI: Pass Through Income details from business trust or investment fund as per section 115UA, 115UB." + "\r\n\r\n";
                }
                // Uses the non-short-circuit &, so all ten foreign-asset grids are read, and
                // Schedule FA is listed only when every one of them is empty.
                if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount == 0 & this.sprSchITR2FA2_Sheet1.NonEmptyRowCount == 0 & this.sprSchITR2FA3_Sheet1.NonEmptyRowCount == 0 & this.sprSchITR2FA4_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchFAB_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchFAC_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchFAD_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchFAE_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchFAF_Sheet1.NonEmptyRowCount == 0 & this.sprITR2SchFAG_Sheet1.NonEmptyRowCount == 0)
                {
                    msg += "# Schedule FA: Details of foreign assets." + "\r\n\r\n";
                }
                if (this.sprGST_Sheet1.NonEmptyRowCount == 0)
                {
                    msg += "# Schedule GST: GST Details." + "\r\n\r\n";
                }
                // Schedule FD counts as filled when any of its four text boxes holds a non-zero
                // amount.
                if (Conversion.Val(this.txtCapitalPayments.Text) == 0.0 & Conversion.Val(this.txtRevenuePayments.Text) == 0.0 & Conversion.Val(this.txtCapitalReceipts.Text) == 0.0 & Conversion.Val(this.txtRevenueReceipts.Text) == 0.0)
                {
                    msg += "# Schedule FD: Break-up of payments/receipts in Foreign currency." + "\r\n\r\n";
                }
                // Unlike the other checks, this one reads a DataTable held in TPITRMod1 rather
                // than a grid on this form.
                if (TPITRMod1.dtScheduleSH_AL.Rows.Count == 0)
                {
                    msg += "# Schedule SH and AL: Shareholding of Unlisted company and Assets and Liabilities." + "\r\n\r\n";
                }
                // From here on, each check loads a total from an audit-report table into sa and
                // adds a line when the matching Schedule OI cell in column 4 is lower; equal or
                // higher amounts add nothing.
                TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "'";
                // A null or empty result becomes 0 through Val, so with no audit rows the check
                // fires only when the OI cell is negative.
                sa = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[54, 4].Value)) < sa)
                {
                    msg = msg + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + sa + " and Schedule OI 8(a) Rs. " + this.sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
                }
                // Reads a single Amount for clause 26Bb rather than a sum, and compares it with
                // the OI cell at row 89.
                TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "' And Clause ='26Bb'";
                sa = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[89, 4].Value)) < sa)
                {
                    msg = msg + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + sa + " and Schedule OI 11(h) Rs. " + this.sprOI_Sheet1.Cells[89, 4].Text + "\r\n";
                }
                TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "'";
                sa = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                // Compares against 30 percent of the total: a 100000 total gives 30000, so an OI
                // value of 25000 adds the line and 30000 does not.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[55, 4].Value)) < sa * 0.3)
                {
                    msg = msg + "#. Audit Report Form 3CD Clause 21BiiA 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + sa * 0.3 + " and Schedule OI 8A(b) Rs. " + this.sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
                }
                // The sum of amounts debited is compared with the OI cell at row 52.
                TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "'";
                sa = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[52, 4].Value)) < sa)
                {
                    msg = msg + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + sa + " and Schedule OI Sr.No 7 Rs. " + this.sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
                }
                // Loads the payment dates and sums for each employee contribution entry so the
                // late ones can be totalled.
                TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "'";
                DataTable table = Connect.GetTable(TPITRMod1.strsql);
                // sa is reset because it still holds the previous check's total.
                sa = 0L;
                var loopTo = table.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    // An entry counts when its actual payment date is after its due date, or when
                    // either date does not parse. Example: paid on the 20th and due on the 15th
                    // counts; paid on the due date does not.
                    if (Information.IsDate(table.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(table.Rows[i]["DueDateForPayment"].ToString()))
                    {
                        if (DateTime.Compare(Conversions.ToDate(table.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(table.Rows[i]["DueDateForPayment"].ToString())) > 0)
                        {
                            sa = (long)Math.Round(sa + Conversions.ToDouble(table.Rows[i]["SumReceived"].ToString()));
                        }
                    }
                    else
                    {
                        sa = (long)Math.Round(sa + Conversions.ToDouble(table.Rows[i]["SumReceived"].ToString()));
                    }
                }
                // The late-payment total is compared with the OI cell at row 28.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[28, 4].Value)) < sa)
                {
                    msg = msg + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + sa + " and Schedule OI Sr.No 6(k) Rs. " + this.sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
                }
                // The sum from the 40A(3) disallowance table is compared with the OI cell at row
                // 67.
                TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "'";
                sa = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[67, 4].Value)) < sa)
                {
                    msg = msg + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + sa + " and Schedule OI Sr.No 9(b) Rs. " + this.sprOI_Sheet1.Cells[67, 4].Text + "\r\n";
                }
                // txt21e is a single stored field, parsed with Val, and compared with the OI cell
                // at row 68.
                TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + ay + "'";
                sa = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOI_Sheet1.Cells[68, 4].Value)) < sa)
                {
                    msg = msg + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + sa + " and Schedule OI Sr.No 9(c) Rs. " + this.sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
                }
                // The completed message replaces the label text on the report form; nothing else
                // in this method reads it.
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = msg;
            }
        }
    }
}
