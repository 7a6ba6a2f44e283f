/*
 * Builds a side-by-side report on the computation-details form that compares the figures on this
 * return form with the tax computation saved earlier for the same assessee and assessment year.
 * Column 2 of the report sheet takes values from this form's text boxes, falling back to alternate
 * boxes or to the capital-gains set-off sheet when a box reads zero. Column 1 takes values from
 * the first row of dtTaxDetails plus a few SQL lookups, and is filled only when that table has
 * rows. The two columns are then compared row by row and mismatching rows are painted red.
 * Finally, notes and the result of an ITR validation check are shown on the report form.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the comparison sheet with row index as the line item, column 1 as the saved figure
        /// and column 2 as the current figure. Rows 13 to 15 are not written here.
        /// </summary>
        private void ComputationDetails()
        {
            // Strings.Trim removes only leading and trailing spaces, so an empty middle name
            // leaves a double space: "A", "", "B" gives "A  B".
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Microsoft.VisualBasic.Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // The shared default instance of the details form is shown before its cells are
            // filled, so the values appear on a form that is already open.
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Conversion.Val reads the leading number of the text, so an empty box gives 0 and
            // "12abc" gives 12.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(this.txtSalIncome.Text);
            // A zero in the primary box, whether blank or an actual 0, switches to the alternate
            // box for the same row.
            if (Conversion.Val(this.txtHPIncome.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(this.txtHousePropIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(this.txtHPIncome.Text);
            }
            // Rows 3 and 4 get an empty current value, while column 1 later receives the saved
            // speculation and specified profits. Any non-zero saved figure there therefore marks
            // the row red.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
            // When no short-term gain is entered, row 9 of the set-off sheet supplies the figure
            // with its sign flipped. For example, 5000 in cell [9,3] becomes -5000 in row 5.
            // Columns 4, 5, 7 and 8 feed rows 6 to 9 the same way.
            if (Conversion.Val(this.txtSTCG15Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(this.txtSTCG15Per.Text);
            }
            if (Conversion.Val(this.txtSTCG30Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(this.txtSTCG30Per.Text);
            }
            if (Conversion.Val(this.txtSTCGAppRate.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(this.txtSTCGAppRate.Text);
            }
            if (Conversion.Val(this.txtLTCG10Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(this.txtLTCG10Per.Text);
            }
            if (Conversion.Val(this.txtLTCG20Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(this.txtLTCG20Per.Text);
            }
            // Other income falls back to the income-from-other-sources box when its own box reads
            // zero.
            if (Conversion.Val(this.txtOtherIncome.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(this.txtIncomeFrmOthSrc.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(this.txtOtherIncome.Text);
            }
            // Row 11 has no fallback and always takes the special-rate income box.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(this.txtIncSplRate.Text);
            // Race-horse income uses the balance box only when the primary race-horse box reads
            // zero.
            if (Conversion.Val(this.txtRaceHorseIncome.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(this.txtBalanceRaceHorseIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(this.txtRaceHorseIncome.Text);
            }
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(this.txtDeductionChapVIA.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(this.txtBalanceTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(this.txtAgriIncome.Text);
            // Row 19 is blanked in column 2, and column 1 is not written anywhere in this method.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(this.txtLossesOfCrYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(this.txtNetTaxLiability.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(this.txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(this.txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(this.txtAdvTaxPaid.Text);
            // The 140B tax box is added to both the self-assessment row and the total-taxes row.
            // For example, 3000 SA plus 500 under 140B shows 3500.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            // Column 1 of row 26 is not filled in this method, so the comparison uses whatever the
            // cell already holds.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(this.txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(this.txtITRUTaxDue.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(this.txtRefund.Text);
            // Data From the database from The saved Tax computation
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Every saved value is read from the first row only, through ToString and
                // Conversion.Val, so a non-numeric field gives 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                // The clubbing income is added to the other-income value by reading back the cell
                // that was just written. The saved row 10 therefore equals OthIncome plus
                // ClubbingIncome.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // The saved row 11 is casual income plus taxable dividend, matching the single
                // special-rate box used for column 2.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                // The saved total income is income after set-off plus long-term gains after
                // set-off. This row is compared with a tolerance later rather than exactly.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                // Column 1 of row 20 reads the same text box as column 2, so this row never
                // differs once saved data exists.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(this.txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
                // Sums the TCS rows of the TDS table for this assessee and year. Quotes in the
                // year are doubled before it is placed in the SQL text.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And ay ='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' and TDSTCS='TCS'";
                // Math.Round on a double rounds halves to even, so 2.5 becomes 2 before the Int64
                // conversion.
                var lTCS = Convert.ToInt64(System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                // The saved figure combines TDS and TCS, so the TCS sum is taken out to split the
                // two. For example, 12000 combined with 2000 TCS gives 10000 here and 2000 on row
                // 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lTCS;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lTCS;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                // lTCS is reused as a running total for self-assessment tax paid, starting from
                // the saved SAPaid value.
                lTCS = 0;
                lTCS = Convert.ToInt64(System.Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                // Adds the amounts recorded under payment type 140B(1) for the same assessee and
                // year, matching the 140B box added to column 2.
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' AND PaymentType = '140B(1)'";
                lTCS = Convert.ToInt64(System.Math.Round(lTCS + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                // The tax paid before self-assessment is added last, and the total is rounded
                // after each step.
                lTCS = Convert.ToInt64(System.Math.Round(lTCS + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lTCS;
                // The saved tax due comes from the ITRU table rather than from dtTaxDetails.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }
            // The difference is signed, so column 2 is overwritten whenever column 1 minus column
            // 2 is below 10, including every negative difference. With 1500 and 1495 the
            // difference is 5, so column 2 becomes 1500; with 1500 and 2000 the difference is
            // -500, so column 2 also becomes 1500.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);

            }
            // Row 28 uses the same signed rule. Column 1 of row 28 is not written in this method,
            // so the result depends on what that cell already holds.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);

            }
            short i;
            // The loop covers rows 0 up to the last non-empty row. The count minus one is narrowed
            // to a short.
            short loopTo = Convert.ToInt16(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                // Total income, row 17, turns red only when the two values differ by more than 20
                // in either direction. For example, 100000 against 100015 stays uncoloured.
                if (i == 17)
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                    }
                    else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                    }
                }
                else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
                {
                    // Capital-gains rows 5 to 9 turn red only when Connect.AmtDiff does not return
                    // 1 for the pair. Other mismatching rows turn red on any difference.
                    if (i >= 5 & i <= 9)
                    {
                        if (Connect.AmtDiff(Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value), Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)) != 1 & Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
                        {
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                        }
                    }
                    else
                    {
                        // The loop only ever sets red and never restores another colour.
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.Red;
                    }
                }
            }
            // The note text is built up from checks on exempt income and on foreign tax relief.
            string msg = "";
            if (Conversion.Val(this.txtISchEITotal.Text) > 0d)
            {
                msg = msg + "#. Total Exempt Income is Rs." + Conversion.Val(this.txtISchEITotal.Text).ToString() + "\r\n";
            }
            if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0d)
            {
                // This line has no trailing newline, unlike the exempt-income line before it.
                msg = msg + "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online.";
            }
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = msg;
            // Runs an ITR validation over the brought-forward losses sheet with the arguments "2"
            // and 8, and uses the returned string as an error message.
            var clsITRValid = new clsITRValidation();
            string strMsg = "2";
            // The sheet is passed by reference through a local and then written back, so any sheet
            // the validator substitutes reaches sprBfCfLosses_Sheet1.
            FarPoint.Win.Spread.SheetView argsprBfCfLosses_Sheet = sprBfCfLosses_Sheet1;
            string retVal = clsITRValid.OldITRAfterDateFile(strMsg, ref argsprBfCfLosses_Sheet, 8);
            sprBfCfLosses_Sheet1 = argsprBfCfLosses_Sheet;
            string strErrMsg = retVal;
            // Replaces the label text set earlier with the notes followed by the validation
            // message. The newline is added even when the message is empty.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = msg + "\r\n" + strErrMsg;
            // A popup is shown only when the validation returned text. CompareString treats a null
            // string as equal to "".
            if (Operators.CompareString(strErrMsg, "", false) != 0)
            {
                TPITRMod1.ShowErrorMessage(strErrMsg);
            }
        }
    }
}
