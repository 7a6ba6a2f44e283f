/*
 * Fills a comparison sheet on the computation-details form and builds a list of reminders and
 * mismatch notes for the assessee. Column 2 of the sheet takes the figures shown on this form;
 * several of these fall back to a schedule cell when their text box reads zero. Column 1 takes the
 * stored ITR figures from the first row of dtTaxDetails. After small-difference adjustments on the
 * payable and refund rows, each row whose two columns disagree beyond its tolerance is painted
 * red. A message is then assembled from regime, audit, relief, deduction and exemption checks,
 * plus Form 3CD clause amounts from clsAuditReportValidation compared with Schedule OI cells, and
 * shown in lblOthMsg.
 */
using System;
using System.Drawing;
using System.Data;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop;
using ElveTra.My;
using ElveTra.My.Resources;
using FarPoint.Win;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        // Run complete validations from ITR and Annexure
        private void ComputationDetails()
        {
            // strMsg collects the message lines, each ending in CRLF; it is reset just before the
            // message section and only written to the label at the very end.
            string strMsg;

            // The name joins first, middle and last with single spaces and trims only the ends, so
            // a blank middle name leaves two spaces inside, e.g. "A", "" and "B" give "A  B".
            My.MyProject.Forms.frmComputationDetails.lblName.Text = (txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text).Trim();

            // The form is shown and raised before its cells are filled, so the sheet is populated
            // on a window that is already visible.
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();

            // Column 2 of sprComputationReport holds this form's figures, one report row per
            // income or tax head. Conversion.Val reads text with no leading number as 0, and the
            // zero tests below rely on that to pick a fallback source.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            // House property falls back to txtHousePropIncome only when txtHPIncome reads exactly
            // zero; any non-zero value, including a negative loss, is used as it stands.
            if (Conversion.Val(txtHPIncome.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // With no business profit on the form, the figure comes from sprBPSetOff cell [7,3]
            // with its sign flipped; whichever way the [3,3] test goes, the cell gets that negated
            // value, e.g. 5000 in [7,3] shows as -5000.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0.0d)
            {
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0.0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * (-1.0d);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * (-1.0d);
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            // Speculative profit falls back through a chain. When business profit is zero or
            // positive, the set-off cell [4,4] is used only if sprBPSetOff [3,3] and sprSchBP
            // [106,5] are both positive, otherwise [106,5] itself. When business profit is
            // negative, a negative sprSchBP [74,5] picks [106,5] and anything else picks [4,4].
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0.0d)
            {
                if (Conversion.Val(txtPGFromBusiness.Text) >= 0.0d)
                {
                    // The single & evaluates both comparisons before combining them, so both cells
                    // are always read.
                    if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) > 0.0d & Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) > 0.0d)
                    {
                        // The set-off cell [4,4] stands in for the schedule figure only when both
                        // source cells hold positive amounts.
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                    }
                    else
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
                    }

                }
                else if (Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) < 0.0d)
                {
                    // With a negative business profit and a negative sprSchBP [74,5], the schedule
                    // figure [106,5] is kept.
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                }
            }
            else
            {
                // A non-zero speculative profit typed on the form overrides the schedule cells.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            // Specified-business profit falls back to sprSchBP cell [113,5] when its text box
            // reads zero.
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // Capital gains rows 5 to 9 share one rule: a non-zero text box wins, otherwise the
            // matching column of sprCGSetOffLOsses row 9 is negated. Columns 3, 4, 5, 7 and 8 feed
            // report rows 5 to 9 in that order, e.g. 1200 in [9,3] shows as -1200 in row 5.
            if (Conversion.Val(txtSTCG15Per.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTCGAppRate.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
            }

            if (Conversion.Val(txtLTCG10Per.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
            }

            if (Conversion.Val(txtLTCG20Per.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
            }

            // Other-sources income prefers txtOtherIncome and falls back to txtIncomeFrmOthSrc
            // when that reads zero.
            if (Conversion.Val(txtOtherIncome.Text) == 0.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            }

            // From here down to row 28, column 2 is copied straight from the text boxes with no
            // fallback; row 19 is not written by this method.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);

            // Rows 13 to 15 (current-year losses, gross total income and special-rate income) are
            // written only in column 2; the stored block below sets none of them.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);

            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);

            // Tax-paid rows 22 to 25 hold TDS, TCS, advance tax and self-assessment tax in that
            // order, matching the split made for column 1 below.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);

            // Row 26 is filled only in column 2, so its column-1 cell keeps whatever the sheet
            // already held when the rows are compared.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);

            // Data from ITR

            long lngRefund = 0, lngTDSTCSAYGreater = 0, lngSAPaidAfterDueDate = 0;
            #region Computation details
            // Column 1 comes from the first row of dtTaxDetails only. With no rows this block is
            // skipped and column 1 is not written by this call, so the tolerance checks and
            // comparisons below use whatever it already holds.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Each stored field goes through ToString and Conversion.Val, so a DBNull field
                // reads as 0 instead of throwing.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                // The stored capital gains fields line up with the rows that take the negated
                // set-off cells in column 2.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                // Row 10 adds ClubbingIncome onto the OthIncome value just written, so the stored
                // other-sources figure is compared with clubbed income included, e.g. 40000 plus
                // 10000 gives 50000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Row 11 is the sum of CasualIncome and TaxableDividend, compared with the form's
                // special-rate income box.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                // Row 16 compares the stored total of deductible amounts with the Chapter VI-A
                // text box.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                // Row 17 adds LTCGAfterSetOff to IncomeAfterSetOff, so the stored balance includes
                // long-term gains.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());

                // Row 20 takes the same text-box value in both columns, so inside this block that
                // row always matches.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);

                // Row 21 compares the stored tax after relief with the form's net tax liability.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());

                // The query sums AmountClaimed over TCS entries for the current assessee and
                // assessment year; single quotes in the year are doubled so the value stays inside
                // its SQL string literal.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' and TDSTCS='TCS'";
                // Interaction.IIf evaluates both of its arguments, so Getsqlvalue runs the query
                // once for the DBNull test and again for the value. SUM over no matching rows
                // gives NULL, which the IIf turns into 0.
                lngTDSTCSAYGreater = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));

                // The TCS sum is subtracted from the stored TDSTCS figure for row 22 and shown
                // alone in row 23, matching the separate TDS and TCS rows of column 2; e.g. TDSTCS
                // 12000 with TCS 2000 gives 10000 and 2000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"]))) - lngTDSTCSAYGreater;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTDSTCSAYGreater;
                // Advance tax goes to row 24, with a DBNull field read as 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"])));
                // Row 25 is SAPaid plus TaxPaidBeforeSA. Math.Round uses banker's rounding, so 2.5
                // becomes 2 and 3.5 becomes 4 before the cast to long.
                lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"]))));
                // Operators.AddObject adds the boxed IIf result to the running long, and
                // Conversions.ToLong turns the sum back into a long.
                lngSAPaidAfterDueDate = Conversions.ToLong(Operators.AddObject(lngSAPaidAfterDueDate, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngSAPaidAfterDueDate;

                // TaxOrRefund is signed: zero or positive goes to the payable row 27, and zero or
                // negative goes to the refund row 28 with its sign kept; e.g. -3500 gives 0 and
                // -3500, and 0 gives 0 in both.
                lngRefund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxOrRefund"]), 0, dtTaxDetails.Rows[0]["TaxOrRefund"]))));

                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(lngRefund >= 0, lngRefund, 0));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(lngRefund <= 0, lngRefund, 0));
            }


            // When stored payable minus form payable is under 10, the form value is replaced by
            // the stored one so that small rounding gaps are not flagged. The test is one-sided,
            // so a form value larger than the stored one is also replaced; e.g. 1005 against 1000
            // and 1000 against 1200 both leave column 2 equal to column 1.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value))
                - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }

            // The refund row gets the same adjustment, e.g. stored -3500 against form -3495 gives
            // -5, which is under 10, so column 2 becomes -3500.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value))
                - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10.0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }


            // row walks the report as a short, up to NonEmptyRowCount - 1 only, so trailing empty
            // rows are not checked; an empty sheet gives a bound of -1 and no iterations.
            short row;

            for (row = 0; row <= (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); row = (short)unchecked(row + 1))
            {
                // Row 17 tolerates a difference of up to 20 either way; e.g. 50030 against 50000
                // turns it red, while 50015 against 50000 does not.
                if (row == 17)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value))
                        - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20.0d)
                    {
                        // A red row marks a mismatch; rows within tolerance are not recoloured
                        // here and keep whatever colour they already have.
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value))
                        - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20.0d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value))
                    != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value)))
                {
                    // Capital gains rows 5 to 9 are painted only when Connect.AmtDiff does not
                    // return 1 for the stored and form values; every other row that differs at all
                    // is painted at once.
                    if (row >= 5 & row <= 9)
                    {
                        if (Connect.AmtDiff(Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value))) != 1
                            && Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value))
                                != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value)))
                        {
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;

                        }
                    }
                    else
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                }
            }
            #endregion



            // The name label is set again from the same three text boxes before the message is
            // built.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = (txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text).Trim();


            #region Message to Assessee
            // The message is built from scratch on each call; each check appends one line ending
            // in CRLF.
            strMsg = "";

            // CompareString with false compares case-sensitively, so only the exact text "Yes"
            // adds the new-regime note.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                strMsg += "Assessee Opted New Tax Regime Calculation.\r\n";
            }

            // With no auditor name, the return is called non-audited unless some Schedule IF
            // partner row has "Y" in column 2; an empty partner sheet gives no iterations, so the
            // note is added.
            if (Operators.CompareString(txtAuditorName.Text, "", false) == 0)
            {
                bool blnAuditor = false;
                var loopTo = (short)(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1);
                // The scan keeps going after a match; the flag can only turn true, never back.
                for (i = 0; i <= loopTo; i++)
                {
                    if (Operators.CompareString(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text, "Y", false) == 0)
                    {
                        blnAuditor = true;
                    }
                }

                if (!blnAuditor)

                {
                    strMsg += "This Return is Non-Audited.\r\n";
                }
            }


            // The exempt-income total is always reported, as 0 when the box holds no number.
            strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";

            // Reliefs under 90 and 91 are summed, so a positive total triggers the Form 67
            // reminder.
            if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0.0d)
            {
                strMsg += "Claimed Relief u/s 90/91 so don't forget to furnishing of Form 67.\r\n";
            }

            if (Conversion.Val(txtRelief89.Text) > 0.0d)
            {
                strMsg += "Claimed Relief u/s 89 so don't forget to furnishing of Form 10E online.\r\n";
            }

            // Each matching deduction row appends its own line, so a section listed on two rows
            // produces the reminder twice; 80IA and 80IB share one message.
            var loopTo1 = (short)(sprDeduction_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo1; i++)
            {
                // The section code in column 0 is matched exactly and case-sensitively; the single
                // | evaluates both comparisons.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80IA", false) == 0 | Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80IB", false) == 0)
                {
                    strMsg += "If Deduction u/s 80-I (7) or u/s 80-IA (7) or u/s 80-IB is claimed so don't forget to Fill Form 10CCB.\r\n";
                }
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80JJAA", false) == 0)
                {
                    strMsg += "If Deduction u/s 80JJAA is claimed so don't forget to submit Form 10DA.\r\n";
                }
            }

            // The 10A/10AA reminder depends only on txtTotalSch10AA being positive.
            if (Conversion.Val(txtTotalSch10AA.Text) > 0.0d)
            {
                strMsg += "If Deduction u/s 10A/10AA is claimed so don't forget to submit Form 56F.\r\n";
            }

            // Each Schedule IF partner row marked "N" in column 2 names its firm from column 0 on
            // a separate line.
            var loopTo2 = (short)(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo2; i++)
            {
                if (Operators.CompareString(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text, "N", false) == 0)
                {
                    strMsg = strMsg + "Schedule IF - Firm " + sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text + " is not Audited.\r\n";
                }
            }

            clsITRValidation objValid = new clsITRValidation();
            // The brought-forward losses sheet is passed by ref through a local together with the
            // form type "3" and 11, and the local is assigned back afterwards, so a sheet the call
            // places in the reference replaces the form's one; the returned text is appended.
            SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
            strMsg += objValid.OldITRAfterDateFile("3", ref sheetBfCfLosses, 11);
            sprBfCfLosses_Sheet1 = sheetBfCfLosses;

            // From here lngSAPaidAfterDueDate is reused as a scratch value for each audit-report
            // clause amount, rounded to a whole number. A note is added only when that amount is
            // non-zero and, unless stated otherwise, differs from the matching Schedule OI cell in
            // column 4.
            clsAuditReportValidation objAuditRep = new clsAuditReportValidation();

            // Clause 16A is compared with OI row 11; a zero clause amount is never reported even
            // when the OI cell holds a value, while e.g. clause 5000 against OI 4800 adds a line
            // quoting both amounts.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause16A()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[11, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16A Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 5(a) Rs. " + sprOI_Sheet1.Cells[11, 4].Text + "\r\n";
            }

            // Clauses 16B, 16C, 16D and 20A follow the same pattern against OI rows 12, 13, 14 and
            // 20.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause16B()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[12, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16B Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 5(b) Rs. " + sprOI_Sheet1.Cells[12, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause16C()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[13, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16C Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 5(C) Rs. " + sprOI_Sheet1.Cells[13, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause16D()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[14, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16D Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 5(D) Rs. " + sprOI_Sheet1.Cells[14, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause20A()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[20, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20A Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 6(C) Rs. " + sprOI_Sheet1.Cells[20, 4].Text + "\r\n";
            }

            // Clause20B's return value is not used; the amount checked is dblAfterDueDate plus
            // dblDiffReceived_Paid, read from objAuditRep after the call, so the call has to come
            // before the reads.
            objAuditRep.Clause20B();
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblAfterDueDate));
            // The sum is rounded again after adding, e.g. 1200 plus 300.5 gives 1500.5, which
            // banker's rounding turns into 1500.
            lngSAPaidAfterDueDate = (long)Math.Round(lngSAPaidAfterDueDate + Conversion.Val(objAuditRep.dblDiffReceived_Paid));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
            }

            // Same pattern: the return is ignored and dbl21i is read from objAuditRep after the
            // call, then compared with OI row 21.
            objAuditRep.Clause20i();

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dbl21i));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[21, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20i Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 6(d) Rs. " + sprOI_Sheet1.Cells[21, 4].Text + "\r\n";
            }

            // Clause21ia's return is ignored; the capital, personal, advertisement, penalty and
            // prohibited expenditure amounts checked next are read from objAuditRep's fields after
            // it, against OI rows 38, 39 and 41 to 44.
            objAuditRep.Clause21ia();

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblCapExp));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[38, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Capital Expenditure Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(a) Rs. " + sprOI_Sheet1.Cells[38, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblPerExp));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[39, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Personal Expenditure Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(b) Rs. " + sprOI_Sheet1.Cells[39, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblAdvExp));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[41, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Advertisement expenditure Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(d) Rs. " + sprOI_Sheet1.Cells[41, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblViolationLawExp));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[42, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) penalty or fine by violation of any law Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(e) Rs. " + sprOI_Sheet1.Cells[42, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblOthPenaltyExp));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[43, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) any other Penalty or Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(f) Rs. " + sprOI_Sheet1.Cells[43, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dblProhibitedExp));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[44, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Expenditure incurred for any purpose which is an offense or which is prohibited by law Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[44, 4].Text + "\r\n";
            }

            // Clause 21(g) is checked against OI row 45.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21g()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[45, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(g) Amount of any liability of a contingent nature Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[45, 4].Text + "\r\n";
            }

            // Clause 21B(i) is compared with OI row 49 for any difference.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21bia_bib()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[49, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(i)(A) and 21B(i)(B) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(a) Rs. " + sprOI_Sheet1.Cells[49, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21biia_biib()));

            // This check is looser: it flags only when the OI amount is below 30% of the clause
            // amount; e.g. clause 1000 gives a threshold of 300, so OI 250 is reported and OI 300
            // or more is not.
            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[50, 4].Value)) < (lngSAPaidAfterDueDate * 0.3d))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(ii)(A) and 21B(ii)(B) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(b) Rs. " + sprOI_Sheet1.Cells[50, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21biiia_biiib()));

            // Here and for 21(b)(vii) only a lower OI amount is flagged; an OI amount above the
            // clause amount passes.
            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[51, 4].Value)) < lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iii)(A) and 21B(iii)(B) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(c) Rs. " + sprOI_Sheet1.Cells[51, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21bvii()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value)) < lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD clause 21(b)(vii) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(d) Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
            }

            // The 21(b)(v), 21(b)(vi), 21(e) and 21(f) amounts are read straight from
            // objAuditRep's fields, with no call made just before them.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dbl21bv));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(v) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(f) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dbl21bvi));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(vi) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(g) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
            }

            // Clause 21(c) and 21(d)(A) are compared with OI rows 56 and 62 for any difference.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21C()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[56, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(c) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 8A(h) Rs. " + sprOI_Sheet1.Cells[56, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause21da()));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[62, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d)(A) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[62, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dbl21e));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(e) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[63, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.dbl21f));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 9(d) Rs. " + sprOI_Sheet1.Cells[64, 4].Text + "\r\n";
            }

            // Clause26Aa_Ba takes a clause key ("26Aa" or "26Bb") and a 43B sub-clause, and each
            // pair is compared with its own OI row: 26Aa with 43B(a) to (g) maps to rows 68 to 73
            // and then 75.
            lngSAPaidAfterDueDate = (long)Math.Round(Conversion.Val(objAuditRep.Clause26Aa_Ba("26Aa", "43B(a)")));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(a) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
            }

            // From here the result is rounded directly without going through Conversion.Val.
            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Aa", "43B(b)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(b) Rs. " + sprOI_Sheet1.Cells[69, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Aa", "43B(c)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(c) Rs. " + sprOI_Sheet1.Cells[70, 4].Text + "\r\n";
            }


            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Aa", "43B(d)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[71, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(d) Rs. " + sprOI_Sheet1.Cells[71, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Aa", "43B(e)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[72, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(e) Rs. " + sprOI_Sheet1.Cells[72, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Aa", "43B(f)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[73, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(f) Rs. " + sprOI_Sheet1.Cells[73, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Aa", "43B(g)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[75, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 10(g) Rs. " + sprOI_Sheet1.Cells[75, 4].Text + "\r\n";
            }

            // The 26Bb entries map to OI rows 79 to 86, with 43B(da) placed between (d) and (e).
            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(a)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[79, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(a) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(a) Rs. " + sprOI_Sheet1.Cells[79, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(b)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[80, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(b) Rs. " + sprOI_Sheet1.Cells[80, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(c)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(c) Rs. " + sprOI_Sheet1.Cells[81, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(d)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[82, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(d) Rs. " + sprOI_Sheet1.Cells[82, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(da)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[83, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(da) Rs. " + sprOI_Sheet1.Cells[83, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(e)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[84, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(e) Rs. " + sprOI_Sheet1.Cells[84, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(f)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[85, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(f) Rs. " + sprOI_Sheet1.Cells[85, 4].Text + "\r\n";
            }

            lngSAPaidAfterDueDate = (long)Math.Round(objAuditRep.Clause26Aa_Ba("26Bb", "43B(g)"));

            if (lngSAPaidAfterDueDate != 0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[86, 4].Value)) != lngSAPaidAfterDueDate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngSAPaidAfterDueDate.ToString() + " and Schedule OI Sr.No 11(g) Rs. " + sprOI_Sheet1.Cells[86, 4].Text + "\r\n";
            }

            // The whole message, which always contains at least the exempt-income line, is shown
            // in lblOthMsg; nothing is returned to the caller.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsg;
            #endregion
        }
    }
}
