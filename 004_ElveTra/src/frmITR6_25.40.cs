/*
 * Fills and shows frmComputationDetails as a side-by-side check. Column 2 of its report sheet gets
 * figures from this return form's text boxes and schedule sheets, and column 1 gets stored figures
 * from the first row of dtTaxDetails plus a TCS total from the database. Rows whose columns differ
 * are tinted pink: row 17 allows a gap of 20, and rows 27 and 28 are first aligned when column 1
 * is not at least 10 above column 2. A message is then written listing schedules left empty and
 * Form 3CD audit totals that exceed the matching Schedule OI cells. dtTaxDetails,
 * TPITRMod1.intAssesseeNo, TPITRMod1.strAY and TPITRMod1.dtScheduleSH_AL must be set before the
 * call.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        /// <summary>
        /// Column 2 and column 1 must both be filled before the comparison loop runs, because the
        /// loop reads both columns of each row. The schedule and audit messages at the end read
        /// only this form and the database, not the report sheet.
        /// </summary>
        private void ComputationDetails()
        {
            // frmComputationDetails is the project's default instance, so each call reuses the
            // same form and sheet. Cells this method does not write, such as row 19, keep older
            // values. Pink row colours are set here but never cleared.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Val returns 0 for an empty box as well as for a typed 0. In either case the cell
            // falls back to txtHousePropIncome.
            if (Conversion.Val(txtHPIncome.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // Row 2 takes sprSchBP [107,5] as it stands. The sign of the same cell also decides
            // where rows 3 and 4 come from.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value));
            // A nonzero typed value wins. Otherwise the signs of sprSchBP [107,5] and [113,5]
            // choose the source. Only [107,5] below zero together with [113,5] above zero takes
            // sprBPSetOff [4,4]. Example: -2000 and 500 take the set-off cell. Every other
            // combination, including either cell being 0, writes [113,5] itself.
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0d)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) < 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value)) < 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value));
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) < 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value)) > 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value));
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            // Row 4 uses a single sign test: a negative sprSchBP [107,5] takes sprBPSetOff [5,4].
            // Otherwise sprSchBP [120,5] is used, unless the typed box is nonzero.
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0d)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[107, 5].Value)) < 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[5, 4].Value));
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[120, 5].Value));
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // Each capital gains row uses its text box when that box reads nonzero. Otherwise it
            // takes the negated value from row 11 of sprCGSetOffLOsses, with each report row
            // reading its own column. Example: a blank txtSTCG15Per with [11,3] = -4500 writes
            // 4500.
            if (Conversion.Val(txtSTCG15Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
            }

            // The txtSTCG20Per figure goes to report row 29, and row 6 is filled from txtSTCG30Per
            // below. Column 1 of row 29 comes from the STCG20 field.
            if (Conversion.Val(txtSTCG20Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTGCAppRate.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTGCAppRate.Text);
            }

            if (Conversion.Val(txtLTCG15Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG15Per.Text);
            }

            // txtLTCG125Per goes to report row 30. It is compared against the LTCG125 field
            // written to column 1 of that row further down.
            if (Conversion.Val(txtLTCG125Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
            }

            if (Conversion.Val(txtLTCG20Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
            }

            // From here column 2 is copied straight from text boxes. Val turns an empty or
            // non-numeric box into 0, so none of these rows is left blank.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            // Row 16 is the sum of two boxes and is compared with the single stored
            // DeductibleAmtTotal. Example: txtDeductionChapVIA 150000 plus txtDeduction10A 20000
            // gives 170000.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text) + Conversion.Val(txtDeduction10A.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // These are scratch values. EmployeeShare holds the TCS total here and is reused for
            // every database total in the audit checks. EmployerShare holds the combined SA
            // figure, and TaxRefund holds the signed balance.
            long EmployerShare;
            long EmployeeShare;
            double TaxRefund;
            // With no saved row, column 1 is not written and keeps whatever the sheet already
            // held. The row 27 and 28 alignment and the colouring below still run against those
            // old values.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Each saved field goes through IIf so that a DBNull becomes 0 before Val. Only
                // the first row of dtTaxDetails is ever read.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SalIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["HPIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["BussIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpeculationProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SpecifiedProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG111A"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCG30"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["STCGOther"]))));
                // These two fields use ToString instead of the IIf guard. A DBNull becomes an
                // empty string and Val gives 0, so the outcome matches the guarded fields.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG10"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["LTCG20"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["OthIncome"]))));
                // Row 10 is written twice: first with OthIncome, then read back with
                // ClubbingIncome added. Example: 30000 plus 5000 gives 35000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["ClubbingIncome"]))));
                // Rows 11 and 20 in column 1 take the same text boxes as column 2. Those rows
                // therefore always match and are never tinted by the loop below.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(txtIncSplRate.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["RaceHorsesProfit"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]))));
                // Row 17 column 1 is IncomeAfterSetOff plus LTCGAfterSetOff. Both are read through
                // ToString, so a DBNull in either counts as 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AgriIncome"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AgriIncome"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxAftRelief"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxAftRelief"]))));
                // Sums AmountClaimed over TDSDetails rows marked TCS for this assessee and year.
                // Single quotes in strAY are doubled so they stay inside the SQL literal.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' and TDSTCS='TCS'";
                // A DBNull sum, as when no TCS rows exist, becomes 0. Getsqlvalue is called twice
                // in this line, because IIf evaluates both of its value arguments.
                EmployeeShare = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // The TCS total is taken out of the stored TDSTCS figure so that rows 22 and 23
                // split it. Example: TDSTCS 12000 and a TCS sum of 2000 give 10000 in row 22 and
                // 2000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])))) - (double)EmployeeShare;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = EmployeeShare;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"]))));
                // Row 25 combines SAPaid and TaxPaidBeforeSA. Math.Round rounds halves to even, so
                // 100.5 becomes 100 and 101.5 becomes 102.
                EmployerShare = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])))));
                // The field is turned into a string before IsDBNull, so the test always sees a
                // string. A DBNull still adds 0, because Val of an empty string is 0.
                EmployerShare = Conversions.ToLong(Operators.AddObject(EmployerShare, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = EmployerShare;
                // TaxOrRefund is signed. A positive value lands in row 27 with 0 in row 28; a
                // negative value lands in row 28 with 0 in row 27; zero puts 0 in both. Example:
                // -500 gives 0 and -500.
                TaxRefund = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TaxOrRefund"]))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(TaxRefund >= 0d, TaxRefund, 0));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(TaxRefund <= 0d, TaxRefund, 0));
            }

            // Column 2 of row 27 is replaced by column 1 whenever column 1 is not at least 10
            // above it, so the loop treats the row as matching. Example: 1005 against 1000 differs
            // by 5 and is aligned. 1000 against 5000 gives -4000, which is also below 10 and
            // aligned.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }

            // Row 28 follows the same rule with its zero or negative values. Example: -995 against
            // -1000 gives 5 and is aligned, -2000 against -1000 gives -1000 and is aligned, but
            // -1000 against -2000 gives 1000 and stays.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }

            // The local short i drives this loop and the Schedule UD loop. A NonEmptyRowCount of 0
            // gives a bound of -1, which skips the loop.
            short i;
            var loopTo = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i = (short)(i + 1))
            {
                // Row 17 is tinted only when the two columns differ by more than 20 in either
                // direction. Example: 100000 against 100015 stays uncoloured, while 100000 against
                // 100025 turns pink.
                if (i == 17)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)))
                {
                    // Every other row is tinted on any difference after Val, so a gap of 1 is
                    // enough. A blank cell and a 0 compare as equal.
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                }
            }

            {
                // withBlock is the same default frmComputationDetails instance used above.
                // lblOthMsg is cleared first so that a repeated call starts a new message instead
                // of extending the previous one.
                var withBlock = My.MyProject.Forms.frmComputationDetails;
                withBlock.lblOthMsg.Text = "";
                // An empty auditor name is the only test for the non-audited line. A name made
                // only of spaces is not empty under this binary comparison.
                if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
                {
                    withBlock.lblOthMsg.Text = "This Return is Non-Audited." + Constants.vbCrLf;
                }

                // The exempt total is printed as the number Val reads, so a blank box shows 0.
                withBlock.lblOthMsg.Text = withBlock.lblOthMsg.Text + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text) + Constants.vbCrLf + Constants.vbCrLf;
                withBlock.lblOthMsg.Text += "List of Schedule not filled......" + Constants.vbCrLf + Constants.vbCrLf;
                // ScheduleFilled becomes 1 when any Schedule UD row has a nonzero value in column
                // 1 or column 3. Other columns are ignored, and once set the flag stays 1.
                short ScheduleFilled = 0;
                var loopTo1 = (short)(sprSchUD_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo1; i = (short)(i + 1))
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 1].Value)) != 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 3].Value)) != 0d)
                    {
                        ScheduleFilled = 1;
                    }
                }

                if (ScheduleFilled == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule UD: Unabsorbed Depreciation and Allowance under section 35(4)." + Constants.vbCrLf + Constants.vbCrLf;
                }

                // From here on, a sheet counts as unfilled only when its NonEmptyRowCount is 0. A
                // single row with any content counts as filled.
                if (sprSch10AA_Sheet1.NonEmptyRowCount == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule 10AA: Deduction under section 10A & 10AA." + Constants.vbCrLf + Constants.vbCrLf;
                }

                if (sprBBS_Sheet1.NonEmptyRowCount == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule BBS: Details of tax on distributed income of a domestic company on buy back of shares, not listed on stock exchange." + Constants.vbCrLf + Constants.vbCrLf;
                }

                // FSI and TR share one line, added only when both sheets are empty. Rows in either
                // sheet suppress it.
                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount == 0 & sprITR2SchdTR_Sheet1.NonEmptyRowCount == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule FSI and TR: Details of Income from outside India and tax relief." + Constants.vbCrLf + Constants.vbCrLf;
                }

                if (sprPTI_Sheet1.NonEmptyRowCount == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule PTI: Pass Through Income details from business trust or investment fund as per section 115UA, 115UB." + Constants.vbCrLf + Constants.vbCrLf;
                }

                // Schedule FA is listed only when all ten foreign asset sheets are empty.
                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA2_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA3_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA4_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAB_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAC_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAD_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAE_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAF_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAG_Sheet1.NonEmptyRowCount == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule FA: Details of foreign assets." + Constants.vbCrLf + Constants.vbCrLf;
                }

                if (sprGST_Sheet1.NonEmptyRowCount == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule GST: GST Details." + Constants.vbCrLf + Constants.vbCrLf;
                }

                // Schedule FD is listed only when all four payment and receipt boxes read as 0.
                if (Conversion.Val(txtCapitalPayments.Text) == 0d & Conversion.Val(txtRevenuePayments.Text) == 0d & Conversion.Val(txtCapitalReceipts.Text) == 0d & Conversion.Val(txtRevenueReceipts.Text) == 0d)
                {
                    withBlock.lblOthMsg.Text += "# Schedule FD: Break-up of payments/receipts in Foreign currency." + Constants.vbCrLf + Constants.vbCrLf;
                }

                // This test uses the shared TPITRMod1.dtScheduleSH_AL table rather than a sheet on
                // this form, so that table must exist before the call.
                if (TPITRMod1.dtScheduleSH_AL.Rows.Count == 0)
                {
                    withBlock.lblOthMsg.Text += "# Schedule SH and AL: Shareholding of Unlisted company and Assets and Liabilities." + Constants.vbCrLf + Constants.vbCrLf;
                }

                // Audit Report - Schedule OI checking

                TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                // Each audit check follows one pattern. A total for this assessee and year is
                // rounded to a long, compared with one column 4 cell of sprOI, and a line is added
                // only when the sheet value is lower. If the query result is DBNull, its ToString
                // is empty and Val gives 0, so no line appears.
                EmployeeShare = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, 4].Value)) < EmployeeShare)
                {
                    // Audit lines end with a single line break, while the schedule lines above end
                    // with two.
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + EmployeeShare + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + Constants.vbCrLf;
                }

                // 26B
                TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' And Clause ='26Bb'";
                // This query reads a single Amount for clause '26Bb' rather than a sum. It is
                // compared with sprOI [89,4].
                EmployeeShare = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[89, 4].Value)) < EmployeeShare)
                {
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + EmployeeShare + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[89, 4].Text + Constants.vbCrLf;
                }

                TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                EmployeeShare = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                // Here sprOI [55,4] only has to reach 30 percent of the total. Example: payments
                // of 100000 need at least 30000 there, and a value of 25000 adds a line quoting
                // 30000.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, 4].Value)) < (double)EmployeeShare * 0.3d)
                {
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD Clause 21BiiA 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + EmployeeShare * 0.3 + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + Constants.vbCrLf;
                }
                // sec 37
                TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                EmployeeShare = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value)) < EmployeeShare)
                {
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + EmployeeShare + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + Constants.vbCrLf;
                }
                // 20 (b)
                TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                // Contributions are summed row by row here instead of in SQL, because a date test
                // decides which rows count. EmployeeShare is reset to 0 first, since it still
                // holds the previous total.
                var dt = Connect.GetTable(TPITRMod1.strsql);
                EmployeeShare = 0L;
                var loopTo2 = dt.Rows.Count - 1;
                // The counter is this.i, a field of the form, not the local short i used above.
                // After the loop it is left equal to the row count.
                for (this.i = 0; this.i <= loopTo2; this.i++)
                {
                    // A row counts when its actual payment date is later than its due date, and
                    // also when either date does not parse. Example: paid five days after the due
                    // date with 5000 received adds 5000. Paid on the due date adds nothing.
                    if (Information.IsDate(dt.Rows[this.i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dt.Rows[this.i]["DueDateForPayment"].ToString()))
                    {
                        if (DateTime.Compare(Conversions.ToDate(dt.Rows[this.i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dt.Rows[this.i]["DueDateForPayment"].ToString())) > 0)
                        {
                            // Each addition is rounded to a long, so fractions are lost row by
                            // row. Example: 100.4 plus 100.4 gives 200, not 201.
                            EmployeeShare = (long)Math.Round(EmployeeShare + Conversions.ToDouble(dt.Rows[this.i]["SumReceived"].ToString()));
                        }
                    }
                    else
                    {
                        EmployeeShare = (long)Math.Round(EmployeeShare + Conversions.ToDouble(dt.Rows[this.i]["SumReceived"].ToString()));
                    }
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) < EmployeeShare)
                {
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + EmployeeShare + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + Constants.vbCrLf;
                }

                // 40A3(A)
                TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                EmployeeShare = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[67, 4].Value)) < EmployeeShare)
                {
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + EmployeeShare + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + Constants.vbCrLf;
                }

                // 21(e)
                TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                // txt21e is a single stored field. Val reads only its leading number, so text
                // after the digits is ignored, a stored "1,000" reads as 1, and a non-numeric
                // value gives 0.
                EmployeeShare = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) < EmployeeShare)
                {
                    withBlock.lblOthMsg.Text += "#. Audit Report Form 3CD Clause 21e Amount Rs. " + EmployeeShare + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + Constants.vbCrLf;
                }
            }
        }

    }
}
