/*
 * Fills a two-column computation report on the frmComputationDetails form, marks the rows where
 * the columns disagree, and writes a list of reminders and mismatch notes under it. Column 2 of
 * each report row is read from this form's own text boxes and schedule sheets. Column 1 is read
 * from the first row of dtTaxDetails, plus one TDSDetails query. The steps run in a fixed order:
 * column 2 is written first, then column 1, then a small-difference adjustment of the payable and
 * refund rows, then the highlight pass. Last, a message string is built from regime, audit,
 * relief, deduction and partner-firm checks and from comparisons of clsAuditReportValidation
 * amounts against Schedule OI. That message is placed in lblOthMsg.
 */
using System;
using System.Drawing;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25
    {
        /// <summary>
        /// Takes no arguments and returns nothing. Everything it produces is written onto the
        /// computation form's sheet and labels, and the data it reads is whatever this form and
        /// dtTaxDetails hold when it is called.
        /// </summary>
        private void ComputationDetails()
        {
            // My.MyProject.Forms hands back the project's shared default instance of the form, so
            // every call writes into the same sheet and labels. This method does not clear cells
            // that it leaves unwritten.
            var frmComputationDetails = My.MyProject.Forms.frmComputationDetails;

            frmComputationDetails.lblName.Text = (txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text).Trim();
            // The form is shown and raised before any cell is filled, so the report is populated
            // while it is already on screen.
            frmComputationDetails.Show();
            frmComputationDetails.BringToFront();

            // Conversion.Val reads the leading number from the text and gives 0 for empty or
            // non-numeric text. A blank box therefore reports 0 rather than failing.
            frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            // Each of these blocks treats 0 in the summary box as "not filled" and falls back to
            // another field. For example, txtHPIncome "0" with txtHousePropIncome "12000" puts
            // 12000 in row 1, column 2.
            if (Conversion.Val(txtHPIncome.Text) == 0.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // With no business figure in txtPGFromBusiness, row 2 takes cell [7,3] of the business
            // set-off sheet with its sign flipped. A value of 5000 there shows as -5000, and -5000
            // shows as 5000.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0.0)
            {
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0.0)
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * -1.0;
                }
                else
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * -1.0;
                }
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            // PF from Speculative Business
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0.0)
            {
                // The speculative row falls back in two steps. If the business figure is zero or
                // more, which includes an empty box, set-off cell [4,4] is used only when set-off
                // [3,3] and Schedule BP [106,5] are both positive; otherwise Schedule BP [106,5]
                // is used. If the business figure is negative, Schedule BP [106,5] is used when
                // Schedule BP [74,5] is negative, and set-off [4,4] is used otherwise.
                if (Conversion.Val(txtPGFromBusiness.Text) >= 0.0)
                {
                    // The single & evaluates both comparisons every time, and the branch needs
                    // both to be strictly above zero. For example, 3000 and 0 fall through to the
                    // else.
                    if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) > 0.0 & Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) > 0.0)
                    {
                        frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value); // PF from Speculative Business
                    }
                    else
                    {
                        frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
                    }
                }
                else if (Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) < 0.0) // PG from speculative business
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
                }
                else
                {
                    frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value); // PF from Speculative Business
                }
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            // PF from Specified Business
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0.0)
            {
                // A zero specified-business box falls back to Schedule BP cell [113,5] without a
                // sign change.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // STCG @ 15%
            if (Conversion.Val(txtSTCG15Per.Text) == 0.0)
            {
                // Each capital-gain fallback takes row 11 of the capital-gain set-off sheet, one
                // column per rate, and negates it. A cell holding -2500 shows as 2500 in the
                // report, and 2500 shows as -2500.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
            }
            // This rate writes report row 29, not a row between 5 and 9. The comparison pass later
            // treats row 29 as an ordinary row, not as a capital-gain row.
            if (Conversion.Val(txtSTCG20Per.Text) == 0.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
            }
            if (Conversion.Val(txtSTCG30Per.Text) == 0.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            // STCG Others
            if (Conversion.Val(txtSTCGAppRate.Text) == 0.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
            }

            // LTCG @ 10%
            if (Conversion.Val(txtLTCG10Per.Text) == 0.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
            }

            // LTCG @ 12.5%
            if (Conversion.Val(txtLTCG125Per.Text) == 0.0)
            {
                // This rate uses report row 30, which, like row 29, sits outside the 5–9 range
                // that gets the AmtDiff check.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
            }

            // LTCG @ 20%
            if (Conversion.Val(txtLTCG20Per.Text) == 0.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
            }

            // Other Income
            if (Conversion.Val(txtOtherIncome.Text) == 0.0)
            {
                // Other income falls back to the income-from-other-sources box when its own box
                // reads 0.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            }

            // Rows 11 to 28 take their box value directly, with no fallback. Row 19 is not written
            // in column 2 by this method.
            frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text); // Income under the head casual
            frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);

            // TaxPayRef is reused as a scratch amount for many different figures below. Its value
            // at any point belongs only to the block that last assigned it.
            long TCSWoFPaid = 0L;
            long TaxPayRef = 0L;
            // Column 1 is only written when dtTaxDetails has a row. With no rows, the comparison
            // and highlight steps below work against whatever column 1 already holds on the shared
            // form.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Only row 0 is read. A DBNull field turns into empty text through ToString, and
                // Val turns that into 0.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                // Row 10 gets a second write that reads back the first. For example, OthIncome
                // 4000 plus ClubbingIncome 1000 leaves 5000.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Column 1 row 11 combines two stored fields. For example, CasualIncome 700 and
                // TaxableDividend 300 give 1000.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                // Total income in column 1 is the sum of two stored fields. For example, 480000
                // and 20000 give 500000, which the row 17 check later compares with
                // txtBalanceTotalIncome.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                // Both columns of row 20 come from the same text box, so this row never shows a
                // difference.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
                // The query sums AmountClaimed for the current assessee number and assessment year
                // from TDSDetails rows marked TCS. It is built by joining TPITRMod1 values into
                // the SQL text.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                // IIf evaluates both of its value arguments, so Getsqlvalue runs the query once
                // for the DBNull test and once more for the value. A SUM over no matching rows
                // comes back NULL in SQL and becomes 0 here.
                TCSWoFPaid = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // Row 22 keeps only the TDS part by subtracting the TCS sum from the stored
                // combined figure. For example, TDSTCS 15000 and a TCS sum of 3000 put 12000 in
                // row 22 and 3000 in row 23.
                frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"])) - TCSWoFPaid; // To Show TDS Only 
                frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = TCSWoFPaid;
                frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"]));
                // Row 25 adds SAPaid (rounded) and TaxPaidBeforeSA. For example, 2000 and 500 give
                // 2500. An empty TaxPaidBeforeSA reads as 0 through Val.
                TaxPayRef = (long)Math.Round(Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"])));
                TaxPayRef = Conversions.ToLong(Operators.AddObject(TaxPayRef, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
                frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = TaxPayRef;
                // TaxOrRefund is signed and is split across two rows. A positive 800 gives row 27
                // = 800 and row 28 = 0. A negative -1200 gives row 27 = 0 and row 28 = -1200. Zero
                // fills both rows with 0.
                TaxPayRef = (long)Math.Round(Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxOrRefund"]), 0, dtTaxDetails.Rows[0]["TaxOrRefund"])));
                frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Interaction.IIf(TaxPayRef >= 0L, TaxPayRef, 0);
                frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Interaction.IIf(TaxPayRef <= 0L, TaxPayRef, 0);
            }

            // When column 1 minus column 2 is below 10, column 2 is overwritten with column 1 so
            // the two match. The test is signed: 1005 against 1000 gives 5 and copies 1005, and
            // 900 against 1000 gives -100, which also copies 900. Only 1010 or more above column 2
            // survives.
            if (Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }
            // The same signed test runs on the refund row, where column 1 is zero or negative. For
            // example, -1200 against 0 gives -1200 and column 2 becomes -1200.
            if (Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10.0)
            {
                frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // The loop bound comes from the report's non-empty row count and is held in a short.
            // The loop reaches row 29 or 30 only if the sheet counts that many non-empty rows.
            short lngLoop = (short)(frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
            string strMsg;
            for (short row = 0; row <= lngLoop; row = (short)unchecked(row + 1))
            {
                // Total income uses a tolerance of 20 either way. 50020 against 50000 is not
                // marked, while 50021 against 50000, or 50000 against 50021, turns the row pink.
                if (row == 17) // Total Income
                {
                    if (Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20.0)
                    {
                        frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.LightPink;
                    }
                    else if (Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20.0)
                    {
                        frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.LightPink;
                    }
                }
                else if (Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value) != Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value))
                {
                    // For rows 5 to 9, a difference alone is not enough. The row turns pink only
                    // when Connect.AmtDiff on the two values returns something other than 1.
                    if (row >= 5 & row <= 9) // Capital Gain Values
                    {
                        if (Connect.AmtDiff(Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value), Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value)) != 1)
                        {
                            if (Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value) != Conversion.Val(frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value))
                            {
                                frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.LightPink;
                            }
                        }
                    }
                    else
                    {
                        // This pass only sets pink. It never sets a row back, so colours already
                        // on the shared form stay in place.
                        frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.LightPink;
                    }
                }
            }

            // The name label is set again after the report is filled, from the same three name
            // boxes trimmed as one string.
            frmComputationDetails.lblName.Text = (txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text).Trim();

            // strMsg collects one line per finding, each ending in a carriage return and line
            // feed. It is shown only once, at the end.
            strMsg = "";
            if (cboNewTaxRegime.Text == "Yes")
            {
                strMsg = strMsg + "Assessee Opted New Tax Regime Calculation." + "\r\n";
            }
            // The non-audited note needs both an empty auditor name and no partner row whose
            // column 2 reads exactly "Y". Any "Y" in the partner sheet suppresses it.
            if (txtAuditorName.Text == "")
            {
                bool isAudit127 = false;
                lngLoop = (short)(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= lngLoop; i = (short)unchecked(i + 1))
                {
                    if (sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text == "Y")
                    {
                        isAudit127 = true;
                    }
                }
                if (!isAudit127)
                {
                    strMsg = strMsg + "This Return is Non-Audited." + "\r\n";
                }
            }
            // This line is always added, even when the exempt total is 0 or the box is blank. In
            // that case it reads "Rs. 0".
            strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";

            // The two relief boxes are added before the test. For example, 0 and 150 together give
            // 150, which adds the Form 67 reminder.
            if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0.0)
            {
                strMsg = strMsg + "Claimed Relief u/s 90/91 so don't forget to furnishing of Form 67." + "\r\n";
            }
            if (Conversion.Val(txtRelief89.Text) > 0.0)
            {
                strMsg = strMsg + "Claimed Relief u/s 89 so don't forget to furnishing of Form 10E online." + "\r\n";
            }
            // Each matching deduction row appends its reminder, so two 80IA or 80IB rows add the
            // same line twice. The single | evaluates both text comparisons.
            lngLoop = (short)(sprDeduction_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= lngLoop; i = (short)unchecked(i + 1))
            {
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80IA" | sprDeduction_Sheet1.Cells[i, 0].Text == "80IB")
                {
                    strMsg = strMsg + "If Deduction u/s 80-I (7) or u/s 80-IA (7) or u/s 80-IB is claimed so don't forget to Fill Form 10CCB." + "\r\n";
                }

                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80JJAA")
                {
                    strMsg = strMsg + "If Deduction u/s 80JJAA is claimed so don't forget to submit Form 10DA." + "\r\n";
                }
            }


            // Check 10AA
            if (Conversion.Val(txtTotalSch10AA.Text) > 0d)
            {
                strMsg = strMsg + "If Deduction u/s 10A/10AA is claimed so don't forget to submit Form 56F." + "\r\n";
            }

            // Check Partner Firm Audited or not
            lngLoop = (short)(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1);
            // Each partner row marked exactly "N" adds its own line naming the firm from column 0.
            // Rows with other or blank text add nothing.
            for (short row = 0; row <= lngLoop; row = (short)unchecked(row + 1))
            {
                if (sprSchIFPartenerDetail_Sheet1.Cells[row, 2].Text == "N")
                {
                    strMsg = strMsg + "Schedule IF - Firm " + sprSchIFPartenerDetail_Sheet1.Cells[row, 0].Text + " is not Audited." + "\r\n";
                }
            }

            // Check with Old ITR - Check Only old ITR is Sent on After Due Date
            var loClsValidation = new clsITRValidation();
            // OldITRAfterDateFile takes the sheet by ref, so it is copied into a local first.
            // Whatever comes back is then assigned to sprBfCfLosses_Sheet1, and the returned text
            // is added to the message.
            SheetView bfCfLossesSheet = sprBfCfLosses_Sheet1;
            strMsg = strMsg + loClsValidation.OldITRAfterDateFile("3", ref bfCfLossesSheet, 11);
            sprBfCfLosses_Sheet1 = bfCfLossesSheet;

            // Check with Audit Report Clause
            var loClsAuditValidation = new clsAuditReportValidation();

            // Clause 16(A)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause16A().ToString()));
            // Each audit check below follows one pattern. The audit amount is rounded to a whole
            // number into TaxPayRef. A zero skips the check whatever Schedule OI holds. Otherwise
            // column 4 of the given OI row must equal it exactly, or a line quoting both amounts
            // is added. Math.Round rounds halves to even, so 1000.5 becomes 1000 and 1001.5
            // becomes 1002.
            if ((TaxPayRef != 0d) && (Conversion.Val(sprOI_Sheet1.Cells[11, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16A Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 5(a) Rs. " + sprOI_Sheet1.Cells[11, 4].Text + "\r\n";
            }

            // Clause 16(B)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause16B().ToString()));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[12, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16B Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 5(b) Rs. " + sprOI_Sheet1.Cells[12, 4].Text + "\r\n";
            }

            // Clause 16(C)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause16C().ToString()));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[13, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16C Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 5(C) Rs. " + sprOI_Sheet1.Cells[13, 4].Text + "\r\n";
            }

            // Clause 16(D)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause16D().ToString()));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[14, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16D Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 5(D) Rs. " + sprOI_Sheet1.Cells[14, 4].Text + "\r\n";
            }

            // Clause 20(A)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause20A().ToString()));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20A Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 6(C) Rs. " + sprOI_Sheet1.Cells[20, 4].Text + "\r\n";
            }

            // Clause 20(B)
            loClsAuditValidation.Clause20B();
            // Clause20B returns nothing used here. The two fields read right after the call are
            // added together, for example 300 and 200 giving 500, and compared with OI row 28.
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblAfterDueDate));
            TaxPayRef = (long)Math.Round(TaxPayRef + Conversion.Val(loClsAuditValidation.dblDiffReceived_Paid));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
            }

            // Clause 20(i)
            loClsAuditValidation.Clause20i();
            // dbl21i is read after the Clause20i call, and its rounded value is compared with OI
            // row 21.
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dbl21i));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20i Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 6(d) Rs. " + sprOI_Sheet1.Cells[21, 4].Text + "\r\n";
            }

            // Clause 21(ia)
            loClsAuditValidation.Clause21ia();
            // After the Clause21ia call, six fields are read one after another and compared with
            // OI rows 38, 39, 41, 42, 43 and 44. OI row 40 is not compared here.
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblCapExp));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Capital Expenditure Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(a) Rs. " + sprOI_Sheet1.Cells[38, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblPerExp));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Personal Expenditure Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(b) Rs. " + sprOI_Sheet1.Cells[39, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblAdvExp));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Advertisement expenditure Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(d) Rs. " + sprOI_Sheet1.Cells[41, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblViolationLawExp));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) penalty or fine by violation of any law Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(e) Rs. " + sprOI_Sheet1.Cells[42, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblOthPenaltyExp));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) any other Penalty or Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(f) Rs. " + sprOI_Sheet1.Cells[43, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dblProhibitedExp));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Expenditure incurred for any purpose which is an offense or which is prohibited by law Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[44, 4].Text + "\r\n";
            }

            // Clause 21(g)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21g().ToString()));
            // The contingent-liability amount from Clause21g is compared with OI row 45.
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(g) Amount of any liability of a contingent nature Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[45, 4].Text + "\r\n";
            }

            // Clause 21b(i)(A) and (B)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21bia_bib().ToString()));
            // The combined 21B(i) amount must equal OI row 49 exactly, following the same pattern
            // as the earlier checks.
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[49, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(i)(A) and 21B(i)(B) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(a) Rs. " + sprOI_Sheet1.Cells[49, 4].Text + "\r\n";
            }

            // Clause 21b(ii)(A) and (B)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21biia_biib().ToString()));
            // This check flags only a shortfall below 30 percent. With an audit amount of 10000
            // the limit is 3000: an OI value of 2999 adds a line, while 3000, 10000 or 20000 add
            // nothing.
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[50, 4].Value) < TaxPayRef * 0.3))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(ii)(A) and 21B(ii)(B) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(b) Rs. " + sprOI_Sheet1.Cells[50, 4].Text + "\r\n";
            }

            // Clause 21b(iii)(A) and (B)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21biiia_biiib().ToString()));
            // This check and the next flag only an OI value below the audit amount. With 5000 from
            // the audit, 4999 adds a line and 6000 does not.
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[51, 4].Value) < TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iii)(A) and 21B(iii)(B) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(c) Rs. " + sprOI_Sheet1.Cells[51, 4].Text + "\r\n";
            }

            // Clause 21(b)(vii)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21bvii().ToString()));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD clause 21(b)(vii) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(d) Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
            }

            // dbl21bv and dbl21bvi are read with no call of their own in this block. They hold
            // whatever the object's earlier calls left in them.
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dbl21bv));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(v) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(f) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dbl21bvi));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(vi) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(g) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
            }

            // Clause 21c
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21C()));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[56, 4].Value)) != TaxPayRef)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(c) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 8A(h) Rs. " + sprOI_Sheet1.Cells[56, 4].Text + "\r\n";
            }
            // Clause 21da
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause21da()));
            // Clause21da is checked against OI row 62 with the same exact-match rule.
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d)(A) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[62, 4].Text + "\r\n";
            }

            // dbl21e and dbl21f are also plain field reads with no call of their own here. They
            // are compared with OI rows 63 and 64.
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dbl21e));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(e) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[63, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.dbl21f));
            if ((TaxPayRef != 0) && (Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 9(d) Rs. " + sprOI_Sheet1.Cells[64, 4].Text + "\r\n";
            }

            // Clause 26(Aa)(a)(b)(c)(d)(e)(f)(g)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(a)")));
            // Clause26Aa_Ba is called once per 43B item, with the clause key and the item text.
            // The results are compared with OI rows 68 to 73 and then 75, so row 74 is passed
            // over.
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(a) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
            }

            // From here on in the 26Aa group, the return value goes straight into Math.Round
            // without passing through Val.
            TaxPayRef = (long)Math.Round(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(b)"));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(b) Rs. " + sprOI_Sheet1.Cells[69, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(c)"));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(c) Rs. " + sprOI_Sheet1.Cells[70, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(d)"));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(d) Rs. " + sprOI_Sheet1.Cells[71, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(e)"));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(e) Rs. " + sprOI_Sheet1.Cells[72, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(f)"));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(f) Rs. " + sprOI_Sheet1.Cells[73, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(loClsAuditValidation.Clause26Aa_Ba("26Aa", "43B(g)"));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 10(g) Rs. " + sprOI_Sheet1.Cells[75, 4].Text + "\r\n";
            }

            // Clause 26(Bb)(a)(b)(c)(d)(da)(e)(f)(g)
            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(a)")));
            // The 26Bb group repeats the pattern for items (a) to (g), including (da). These are
            // compared with OI rows 79 to 86 in sequence.
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(a) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(a) Rs. " + sprOI_Sheet1.Cells[79, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(b)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(b) Rs. " + sprOI_Sheet1.Cells[80, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(c)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(c) Rs. " + sprOI_Sheet1.Cells[81, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(d)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(d) Rs. " + sprOI_Sheet1.Cells[82, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(da)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(da) Rs. " + sprOI_Sheet1.Cells[83, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(e)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(e) Rs. " + sprOI_Sheet1.Cells[84, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(f)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(f) Rs. " + sprOI_Sheet1.Cells[85, 4].Text + "\r\n";
            }

            TaxPayRef = (long)Math.Round(Conversion.Val(loClsAuditValidation.Clause26Aa_Ba("26Bb", "43B(g)")));
            if ((TaxPayRef != 0L) && (Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) != TaxPayRef))
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + TaxPayRef.ToString() + " and Schedule OI Sr.No 11(g) Rs. " + sprOI_Sheet1.Cells[86, 4].Text + "\r\n";
            }
            
            // The label gets the whole collected text at once, replacing whatever it showed
            // before. An empty string is not possible here, because the exempt-income line is
            // always present.
            frmComputationDetails.lblOthMsg.Text = strMsg;
        }
    }
}
