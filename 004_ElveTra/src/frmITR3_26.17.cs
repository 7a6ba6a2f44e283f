/*
 * Fills the report grid on the shared frmComputationDetails form and builds a message of notes for
 * the user. Column 2 of the grid gets the current figures from this form's text boxes; when a box
 * reads 0, the value comes from a schedule grid instead. Column 1 gets figures from row 0 of
 * dtTaxDetails, plus a TCS total read from the database. Rows whose two columns differ beyond a
 * set tolerance are then coloured pink. Last, the message is assembled from regime, audit and
 * relief checks, from the clsITRValidation result, and from comparisons of
 * clsAuditReportValidation clause amounts with column 4 of schedule OI. Both columns must be
 * filled before the tolerance and highlight steps run, because those steps read the cells back.
 */
using System;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes no arguments and returns nothing. It reads this form's controls, grids and
        /// dtTaxDetails, and writes only to the default frmComputationDetails instance. The method
        /// only ever sets rows to LightPink and never clears a row colour.
        /// </summary>
        private void ComputationDetails()
        {
            // Trim strips only the ends, so an empty middle name leaves a double space inside,
            // e.g. "A", "", "B" gives "A  B".
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // The form is shown and brought forward before its grid is filled, so the cells below
            // are written into an already visible form. My.MyProject.Forms returns one shared
            // instance, so repeated calls overwrite the same cells.
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();

            // Conversion.Val turns an empty or non-numeric box into 0 and stops at the first
            // character it cannot read, so "1,200" reads as 1.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            // Each "== 0" test below treats an empty box the same as a typed zero, because Val
            // gives 0 for both, and then falls back to the second source. Here txtHousePropIncome
            // supplies row 1 when txtHPIncome is 0.
            if (Conversion.Val(txtHPIncome.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // When the business profit box is 0, row 2 gets row 7 column 3 of sprBPSetOff with its
            // sign flipped, so 4500 there shows as -4500 here; a non-zero box is copied as typed.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0)
            {
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * -1;
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * -1;
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            // The speculative row falls back only when its own box is 0, and the choice then
            // depends on the sign of the business profit box. For example, with that box empty,
            // sprBPSetOff row 3 column 3 at 100 and sprSchBP row 106 column 5 at 200, the value
            // comes from sprBPSetOff row 4 column 4. If the sprSchBP cell is 0 instead, that 0 is
            // used.
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0)
            {
                if (Conversion.Val(txtPGFromBusiness.Text) >= 0)
                {
                    // Both conditions need a strictly positive value, and the single & evaluates
                    // both sides even when the first one is false.
                    if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) > 0 & Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) > 0)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                    }
                    else
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
                    }
                }
                else if (Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) < 0)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            // The specified business row falls back to row 113 column 5 of sprSchBP, copied
            // without a sign change.
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // The four capital gains rows read row 8 of sprCGSetOffLOsses at columns 3, 4, 5 and 7
            // and negate that value when the matching box is 0. The txtSTCG20Per and txtLTCG125Per
            // figures are placed in rows 29 and 30, after the main block.
            if (Conversion.Val(txtSTCG20Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTCGAppRate.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
            }

            if (Conversion.Val(txtLTCG125Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
            }

            // Other income falls back to txtIncomeFrmOthSrc when txtOtherIncome reads 0.
            if (Conversion.Val(txtOtherIncome.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            }

            // The remaining rows are copied with no fallback. Row 13 reads txtLossesOfCurrentYear,
            // while row 20 reads txtLossesOfCrYear. This method writes nothing to rows 5, 8, 9 and
            // 19 of column 2, so those cells keep whatever the grid held.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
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

            //================Pre return File Result ==================

            long lngAfterRebate;
            long lngSAPaid;
            long lngTaxOrRefund;
            // Column 1 is filled only when dtTaxDetails has at least one row, and only row 0 is
            // read. With no rows, column 1 keeps its earlier contents, and the tolerance and
            // highlight checks below compare against those.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // DBNull.ToString() yields an empty string, so a null field passes through Val as
                // 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                // STCG20 and LTCG125 go to rows 29 and 30 so they line up with the column-2 cells
                // written for the same boxes.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                // Reads back the cell written just before and adds ClubbingIncome, e.g. OthIncome
                // 8000 and ClubbingIncome 2000 give 10000 in row 10.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Row 11 combines two fields, e.g. CasualIncome 3000 and TaxableDividend 500 give
                // 3500.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                // Row 17 is the sum of IncomeAfterSetOff and LTCGAfterSetOff. This is the row
                // compared with a tolerance of 20 in the highlight loop.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                // Row 20 is filled from the same text box as column 2, so both cells always match
                // here and the highlight loop never marks that row.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
                // The assessee number is joined in as text, and single quotes in the assessment
                // year are doubled so the year stays inside its quoted literal. The query is kept
                // in the shared TPITRMod1.strsql.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY.Replace("'", "''") + "' and TDSTCS='TCS'";
                // The query runs twice, once for the DBNull test and once for the value. SUM over
                // no matching rows returns NULL, which becomes 0; Convert.ToInt64 on the double
                // rounds half to even.
                long lngTPTCS = Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql, null)) ? 0 : Convert.ToInt64(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null)));
                // TDSTCS is treated as a combined total, and the TCS part is taken out so row 22
                // shows only the rest. For example, 5000 combined with 1200 TCS gives 3800 in row
                // 22 and 1200 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]) ? 0 : dtTaxDetails.Rows[0]["TDSTCS"]) - lngTPTCS;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTPTCS;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]) ? 0 : dtTaxDetails.Rows[0]["AdvTaxPaid"]);
                // Math.Round on a double uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes
                // 4.
                lngSAPaid = (long)(Math.Round(Conversion.Val(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]) ? 0 : dtTaxDetails.Rows[0]["SAPaid"])));
                // TaxPaidBeforeSA is added to the rounded SAPaid, and a null field contributes 0
                // through Val of an empty string; e.g. 1000 plus 250 gives 1250 in row 25.
                lngSAPaid = Convert.ToInt64(lngSAPaid + (Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()) ? 0 : Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngSAPaid;
                // The sign splits one figure across two rows. A positive amount goes to row 27
                // with 0 in row 28, and a negative amount such as -2500 goes to row 28 as -2500
                // with 0 in row 27. Zero puts 0 in both.
                lngTaxOrRefund = (long)(Math.Round(Conversion.Val(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxOrRefund"]) ? 0 : dtTaxDetails.Rows[0]["TaxOrRefund"])));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = (lngTaxOrRefund >= 0) ? lngTaxOrRefund : 0;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = (lngTaxOrRefund <= 0) ? lngTaxOrRefund : 0;
            }

            // Column 2 is replaced by column 1 unless column 1 exceeds it by 10 or more. For
            // example, 1000 against 995 gives a difference of 5, so both show 1000. 500 against
            // 1000 gives -500, also below 10, so column 2 becomes 500.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // The same rule applies to the refund row, whose amounts are negative. For example,
            // -3000 in column 1 and -2995 in column 2 give -5, so column 2 becomes -3000.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // The loop covers only the grid's non-empty row count, so rows 29 and 30 are checked
            // only when that count is above 29 or 30. It runs after the adjustments above, so rows
            // 27 and 28 compare their adjusted values.
            for (short i = 0; i <= My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1; i++)
            {
                // Row 17 turns pink only when the gap exceeds 20 in either direction, e.g. 10000
                // against 10015 stays plain while 10000 against 10025 turns pink.
                if (i == 17)
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                    }
                    else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                    }
                }
                else
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
                    {
                        // For rows 5 to 9, the row turns pink only when Connect.AmtDiff returns
                        // something other than 1 for the two amounts, and only when they are
                        // unequal.
                        if (i >= 5 & i <= 9)
                        {
                            if (Connect.AmtDiff(Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value), Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)) != 1 && Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
                            {
                                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                            }
                        }
                        else
                        {
                            // Every other row turns pink on any difference at all, even a
                            // difference of 1.
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = System.Drawing.Color.LightPink;
                        }
                    }
                }

            }

            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);

            // strMsg starts as null, and C# string concatenation treats null as empty, so the
            // first append just yields the new text.
            string strMsg = null;

            // The match is exact and case-sensitive, so only the text "Yes" adds the new-regime
            // line.
            if (cboNewTaxRegime.Text == "Yes")
            {
                strMsg += "Assessee Opted New Tax Regime Calculation." + "\r\n";
            }

            // The non-audited note needs both an empty auditor name box and no partner-firm row
            // marked "Y" in column 2. A single "Y" anywhere in the grid suppresses it.
            if (txtAuditorNameProprietorshipFirm.Text == "")
            {
                bool blAudit = false;
                for (i = 0; i <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // The scan keeps going after a match; the flag only ever moves from false to
                    // true, so the order of the rows does not matter.
                    if (sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text == "Y")
                    {
                        blAudit = true;
                    }
                }

                if (!blAudit)
                {
                    strMsg += "This Return is Non-Audited." + "\r\n";
                }
            }

            //====ExemptIncome=====
            strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
            // Relief under 90 and 91 is summed, so either one above zero adds the Form 67 note
            // once.
            if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0)
            {
                strMsg = strMsg + "Claimed Relief u/s 90/91 so don't forget to furnishing of Form 67."  + "\r\n";
            }

            if (Conversion.Val(txtRelief89.Text) > 0)
            {
                strMsg = strMsg + "Claimed Relief u/s 89 so don't forget to furnishing of Form 10E online." + "\r\n";
            }

            // A note is appended for each matching deduction row, so two 80IA rows add the same
            // text twice. Column 0 must equal the section code exactly, and 80IA and 80IB share
            // one message.
            for (i = 0; i <= sprDeduction_Sheet1.NonEmptyRowCount - 1; i++)
            {
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80IA" | sprDeduction_Sheet1.Cells[i, 0].Text == "80IB")
                {
                    strMsg += "If Deduction u/s 80-I (7) or u/s 80-IA (7) or u/s 80-IB is claimed so don't forget to Fill Form 10CCB." + "\r\n";
                }

                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80JJAA")
                {
                    strMsg += "If Deduction u/s 80JJAA is claimed so don't forget to submit Form 10DA." + "\r\n";
                }
            }

            // Any positive total in txtTotalSch10AA adds the Form 56F reminder once.
            if (Conversion.Val(txtTotalSch10AA.Text) > 0)
            {
                strMsg += "If Deduction u/s 10A/10AA is claimed so don't forget to submit Form 56F." + "\r\n";
            }

            // Each partner firm marked "N" in column 2 adds one line naming the firm from column
            // 0. Rows with neither "Y" nor "N" add nothing here or in the audit scan above.
            for (short i = 0; i <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; i++)
            {
                if (sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text == "N")
                {
                    strMsg = strMsg + "Schedule IF - Firm " + sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text + " is not Audited." + "\r\n";
                }
            }

            // OldITRAfterDateFile receives "3", 11 and the brought-forward losses sheet by
            // reference, and its returned text is appended unchanged.
            clsITRValidation clsITR = new clsITRValidation();
            // The sheet is copied into a local variable so it can be passed by ref. Whatever sheet
            // the call leaves in that local is then written back to sprBfCfLosses_Sheet1.
            FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
            strMsg = strMsg + clsITR.OldITRAfterDateFile("3", ref sheetBfCfLosses, 11);
            sprBfCfLosses_Sheet1 = sheetBfCfLosses;

            // From here, each Form 3CD clause amount from clsAuditReportValidation is rounded to a
            // whole number and compared with one row of column 4 in sprOI. A clause amount of 0
            // never produces a line. A mismatch appends a "#." line quoting the clause amount and
            // the cell's display text.
            clsAuditReportValidation clsAud = new clsAuditReportValidation();
            // The result passes through ToString and Val before rounding, so it ends up as a
            // double whatever its type; e.g. 1234.5 rounds to 1234 under banker's rounding.
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause16A().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[11, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16A Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 5(a) Rs. " + sprOI_Sheet1.Cells[11, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause16B().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[12, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16B Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 5(b) Rs. " + sprOI_Sheet1.Cells[12, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause16C().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[13, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16C Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 5(C) Rs. " + sprOI_Sheet1.Cells[13, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause16D().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[14, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 16D Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 5(D) Rs. " + sprOI_Sheet1.Cells[14, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause20A().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20A Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 6(C) Rs. " + sprOI_Sheet1.Cells[20, 4].Text + "\r\n";
            }

            // Clause20B is called for its effect on clsAud, and dblAfterDueDate and
            // dblDiffReceived_Paid are read only after it, so the reads must stay after the call.
            clsAud.Clause20B();
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblAfterDueDate)));
            // The two fields are added, e.g. 1500 and 250 give 1750, which is compared with row 28
            // of sprOI.
            lngAfterRebate = (long)(Math.Round(lngAfterRebate + Conversion.Val(clsAud.dblDiffReceived_Paid)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
            }

            // Same pattern as Clause20B: the call comes first, then dbl21i is read and compared
            // with row 21.
            clsAud.Clause20i();
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dbl21i)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20i Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 6(d) Rs. " + sprOI_Sheet1.Cells[21, 4].Text + "\r\n";
            }

            // After Clause21ia, six fields are read and compared in turn with rows 38, 39, 41, 42,
            // 43 and 44 of sprOI. Row 40 takes no part.
            clsAud.Clause21ia();
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblCapExp)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Capital Expenditure Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(a) Rs. " + sprOI_Sheet1.Cells[38, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblPerExp)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Personal Expenditure Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(b) Rs. " + sprOI_Sheet1.Cells[39, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblAdvExp)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Advertisement expenditure Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(d) Rs. " + sprOI_Sheet1.Cells[41, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblViolationLawExp)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) penalty or fine by violation of any law Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(e) Rs. " + sprOI_Sheet1.Cells[42, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblOthPenaltyExp)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) any other Penalty or Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(f) Rs. " + sprOI_Sheet1.Cells[43, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dblProhibitedExp)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Expenditure incurred for any purpose which is an offense or which is prohibited by law Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[44, 4].Text + "\r\n";
            }

            // Clause21g is compared with row 45 under the usual equality rule.
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21g().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(g) Amount of any liability of a contingent nature Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[45, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21bia_bib().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[49, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(i)(A) and 21B(i)(B) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(a) Rs. " + sprOI_Sheet1.Cells[49, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21biia_biib().ToString())));
            // Unlike the equality checks, this one flags only when the OI amount is below 30
            // percent of the audit amount. For example, an audit amount of 10000 sets a threshold
            // of 3000, so 2500 is flagged while 4000 is not, even though it differs.
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[50, 4].Value) < lngAfterRebate * 0.3)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(ii)(A) and 21B(ii)(B) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(b) Rs. " + sprOI_Sheet1.Cells[50, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21biiia_biiib().ToString())));
            // This check and the next flag only when the OI amount is smaller than the audit
            // amount; a larger OI amount passes.
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[51, 4].Value) < lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iii)(A) and 21B(iii)(B) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(c) Rs. " + sprOI_Sheet1.Cells[51, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21bvii().ToString())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD clause 21(b)(vii) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(d) Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
            }

            // dbl21bv and dbl21bvi are read as fields with no call just before them, so their
            // values are whatever earlier calls on the same clsAud instance left.
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dbl21bv)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(v) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(f) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dbl21bvi)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(vi) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(g) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
            }

            // Clause21C's result goes straight to Val without ToString, and is compared with row
            // 56.
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21C())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[56, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(c) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 8A(h) Rs. " + sprOI_Sheet1.Cells[56, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause21da())));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d)(A) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[62, 4].Text + "\r\n";
            }

            // dbl21e and dbl21f are also plain field reads, compared with rows 63 and 64.
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dbl21e)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(e) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[63, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.dbl21f)));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 9(d) Rs. " + sprOI_Sheet1.Cells[64, 4].Text + "\r\n";
            }


            // Clause26Aa_Ba takes a clause key and a section label. With "26Aa", sections (a) to
            // (g) map to rows 68 to 73 and 75, skipping row 74. With "26Bb" they map to rows 79 to
            // 86, and "43B(da)" appears only in that second group.
            lngAfterRebate = (long)(Math.Round(Conversion.Val(clsAud.Clause26Aa_Ba("26Aa", "43B(a)"))));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(a) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
            }

            // This result goes straight into Math.Round without Val, unlike the first 26Aa call.
            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Aa", "43B(b)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(b) Rs. " + sprOI_Sheet1.Cells[69, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Aa", "43B(c)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(c) Rs. " + sprOI_Sheet1.Cells[70, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Aa", "43B(d)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(d) Rs. " + sprOI_Sheet1.Cells[71, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Aa", "43B(e)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(e) Rs. " + sprOI_Sheet1.Cells[72, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Aa", "43B(f)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(f) Rs. " + sprOI_Sheet1.Cells[73, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Aa", "43B(g)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 10(g) Rs. " + sprOI_Sheet1.Cells[75, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(a)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(a) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(a) Rs. " + sprOI_Sheet1.Cells[79, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(b)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(b) Rs. " + sprOI_Sheet1.Cells[80, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(c)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(c) Rs. " + sprOI_Sheet1.Cells[81, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(d)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(d) Rs. " + sprOI_Sheet1.Cells[82, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(da)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(da) Rs. " + sprOI_Sheet1.Cells[83, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(e)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(e) Rs. " + sprOI_Sheet1.Cells[84, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(f)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(f) Rs. " + sprOI_Sheet1.Cells[85, 4].Text + "\r\n";
            }

            lngAfterRebate = (long)(Math.Round(clsAud.Clause26Aa_Ba("26Bb", "43B(g)")));
            if (lngAfterRebate != 0 && Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) != lngAfterRebate)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAfterRebate + " and Schedule OI Sr.No 11(g) Rs. " + sprOI_Sheet1.Cells[86, 4].Text + "\r\n";
            }

            // The whole message goes to lblOthMsg. strMsg is never null here, because the exempt
            // income line is always appended.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsg;
        }
    }
}
