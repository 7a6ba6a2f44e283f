/*
 * Fills a two-column comparison report on the frmComputationDetails form and shows it. Column 2 of
 * each report row takes a figure typed on this ITR form, and column 1 takes the matching stored
 * figure from the first row of dtTaxDetails. Rows where the two columns disagree are then painted
 * red. The method also shows exempt-income and relief notes plus a message from clsITRValidation,
 * and it reads many of this form's text boxes and the sprCGSetOffLOsses and sprBfCfLosses sheets.
 * Every figure passes through Conversion.Val, so blank or non-numeric text counts as 0.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes straight into the cells of the shared My.Forms instance of frmComputationDetails.
        /// Cells this method does not write, such as column 1 when dtTaxDetails is empty, keep
        /// whatever that instance already held, and the comparisons further down read them as they
        /// are.
        /// </summary>
        private void ComputationDetails()
        {
            // Trim only strips the ends, so an empty middle name leaves a double space between the
            // first and last names.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // The form is shown before its cells are filled, so the values appear on an already
            // visible report.
            ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
            ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            // When the house-property box is 0, the report uses the value of txtHousePropIncome
            // instead.
            if (Conversion.Val(txtHPIncome.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // Rows 3 and 4 of column 2 are blanked, and row 2 of column 2 is not written here.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
            // Rows 5 to 9 share one pattern. If the capital-gain box is 0, column 2 takes the
            // negated value from row 9 of sprCGSetOffLOsses. The sheet columns used are 3, 4, 5, 7
            // and 8, in that order. For example, a box of 0 and a sheet cell of 2500 give -2500.
            if (Conversion.Val(txtSTCG15Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTCGAppRate.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
            }

            if (Conversion.Val(txtLTCG10Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
            }

            if (Conversion.Val(txtLTCG20Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
            }

            // When txtOtherIncome is 0, the value from txtIncomeFrmOthSrc is used instead.
            if (Conversion.Val(txtOtherIncome.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            }

            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            // Same fallback pattern as above: the race-horse income box is used when it is
            // non-zero, and the balance box otherwise.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = (Conversion.Val(txtRaceHorseIncome.Text) == 0d ? Conversion.Val(txtBalanceRaceHorseIncome.Text) : Conversion.Val(txtRaceHorseIncome.Text));
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
            // Row 19 of column 2 is cleared, and rows 13 to 15 of column 2 are not written here.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // Column 1 is filled only when dtTaxDetails has at least one row, and only its first
            // row is read.
            if (dtTaxDetails.Rows.Count > 0)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                // Row 10 of column 1 is the sum of OthIncome and ClubbingIncome, built by reading
                // back the cell just written.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Row 11 of column 1 adds CasualIncome and TaxableDividend, while column 2 takes
                // txtIncSplRate alone.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                // Row 17 of column 1 sums IncomeAfterSetOff and LTCGAfterSetOff.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                // Row 20 of column 1 takes the same text box as column 2, so the two cells of that
                // row always hold the same value.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
                // Totals AmountClaimed over the TCS entries in TDSDetails for the current assessee
                // and AY. Single quotes in the AY are doubled so the value stays inside its SQL
                // string literal.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And ay ='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' and TDSTCS='TCS'";
                // The sum is rounded to a whole number, and checked makes a value outside the long
                // range throw rather than wrap.
                long inTCSPaid = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
                // The stored TDSTCS total is split into two rows. Row 22 gets the total minus the
                // TCS sum, and row 23 gets the TCS sum itself. For example, a TDSTCS of 12000 with
                // a TCS sum of 2000 gives 10000 and 2000.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - inTCSPaid;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = inTCSPaid;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                // The same variable is reused for other totals from here on. Row 25 gets the
                // rounded sum of SAPaid and TaxPaidBeforeSA.
                inTCSPaid = 0L;
                inTCSPaid = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                inTCSPaid = checked((long)Math.Round(inTCSPaid + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = inTCSPaid;
                // TaxOrRefund is split by sign into two rows. A positive value goes to the payable
                // row 27 with 0 in the refund row 28. A negative value goes to row 28 as a
                // positive amount with 0 in row 27. For example, -1500 gives 0 and 1500, and 0
                // gives 0 in both rows.
                inTCSPaid = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString())));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((inTCSPaid >= 0L), RuntimeHelpers.GetObjectValue(inTCSPaid), 0));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((inTCSPaid <= 0L), RuntimeHelpers.GetObjectValue(checked(inTCSPaid * -1L)), 0));
            }

            // Column 2 of the payable row is replaced by column 1 whenever column 1 minus column 2
            // is below 10. That covers small differences and every case where column 2 is the
            // larger value. For example, 5005 against 5000 gives a difference of 5, so column 2
            // becomes 5005.
            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // The refund row applies the same below-10 rule.
            if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // The loop covers rows 0 through NonEmptyRowCount minus 1. When the sheet has no
            // non-empty rows, the bound is -1 and nothing is coloured. The checked casts throw if
            // the count does not fit in a short.
            short i = checked((short)(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1));
            for (short h = 0, loopTo = i; h <= loopTo; h = checked((short)unchecked(h + 1)))
            {
                // Row 17 turns red only when the two columns differ by more than 20 in either
                // direction. For example, 100000 against 100015 stays uncoloured, while 100000
                // against 100025 turns red.
                if (h == 17)
                {
                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20d)
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[h].BackColor = Color.Red;
                    }
                    else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20d)
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[h].BackColor = Color.Red;
                    }
                }
                else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[h, 1].Value) != Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[h, 2].Value))
                {
                    // Capital-gain rows 5 to 9 are coloured only when Connect.AmtDiff on the two
                    // values does not return 1.
                    if (h >= 5 && h <= 9)
                    {
                        if ((Connect.AmtDiff(Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[h, 1].Value), Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[h, 2].Value)) != 1) && (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[h, 1].Value) != Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[h, 2].Value)))
                        {
                            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[h].BackColor = Color.Red;
                        }
                    }
                    else
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[h].BackColor = Color.Red;
                    }
                }
            }

            // Builds note lines for lblOthMsg. The exempt-income note ends with a line break, and
            // the relief note does not.
            string strMessage = "";
            if (Conversion.Val(txtISchEITotal.Text) > 0d)
            {
                strMessage = strMessage + "#. Total Exempt Income is Rs." + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
            }

            // The relief note is added when the sum of the section 90 and 91 relief boxes is
            // positive.
            if ((Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text)) > 0d)
            {
                strMessage = strMessage + "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online.";
            }

            ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage;
            // The validation message is added after the notes, separated by a line break, even
            // when it is empty.
            var objFiling = new clsITRValidation();
            string strCalcMessage = "2";
            var argobjSheetView = sprBfCfLosses_Sheet1;
            // The sheet is passed by reference through a local variable and then stored back, so
            // whatever sheet the call leaves in the variable is the one the form keeps.
            string OldMessage = objFiling.OldITRAfterDateFile(strCalcMessage, ref argobjSheetView, 8);
            sprBfCfLosses_Sheet1 = argobjSheetView;
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage + "\r\n" + OldMessage;
            // Binary string comparison; any non-empty message from the validation call is also
            // shown through ShowErrorMessage.
            if (Operators.CompareString(OldMessage, "", false) != 0)
                TPITRMod1.ShowErrorMessage(OldMessage);
        }
    }
}
