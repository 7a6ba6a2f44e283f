/*
 * Fills a two-column comparison report on a details form and shows it next to a list of warnings.
 * Column 2 of each report row takes its value from this form's text boxes; when a text box reads
 * zero, it falls back to a cell of one of the form's spread sheets. Column 1 takes its value from
 * the first row of dtTaxDetails and from a TCS sum read from the database. The two columns are
 * then reconciled within small tolerances, and rows that still differ are painted red. Warnings
 * come from checks on form fields, a validation class and database audit amounts, and end up in a
 * label on the same form.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_24
    {

        #region ComputDetails

        /// <summary>
        /// Writes only into the shared frmComputationDetails instance, so its report cells and
        /// label keep whatever earlier calls left there, except for the cells written below.
        /// </summary>
        private void ComputationDetails()
        {
            // The form is shown and brought to the front before its cells are filled, and the name
            // is trimmed of surrounding spaces.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtOrgName.Text);
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            
            // Conversion.Val returns 0 for empty or non-numeric text, so a blank text box also
            // takes the fallback branch here and in each similar check below.
            if (Conversion.Val(txtHPIncome.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPTotal.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // When the text box reads zero, row 2 shows cell [8,3] of the set-off sheet negated: a
            // cell holding 25000 shows as -25000.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0)
            {
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) * -1;
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) * -1;
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            // The fallback for row 3 depends on the sign of txtPGFromBusiness. When it is zero or
            // more, cell [4,4] of the set-off sheet is used only if both set-off cell [3,3] and
            // schedule cell [116,5] are positive; otherwise cell [116,5] is used. When it is
            // negative, the choice turns on whether schedule cell [80,5] is below zero.
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0)
            {
                if (Conversion.Val(txtPGFromBusiness.Text) >= 0)
                {
                    // The non-short-circuit & evaluates both comparisons before combining them.
                    if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) > 0 & Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) > 0)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                    }
                    else
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
                    }
                }
                else
                {
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) < 0)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
                    }
                    else
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                    }
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0)
            {
                // Row 4 falls back to schedule cell [123,5] as it stands, with no sign change.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // Rows 5 to 9 fall back to row 9 of the capital-gains set-off sheet, taking columns 3,
            // 4, 5, 7 and 8 in turn, and negate the value: a cell holding 12000 shows as -12000.
            if (Conversion.Val(txtSTCG15Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTGCAppRate.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTGCAppRate.Text);
            }

            if (Conversion.Val(txtLTCG15Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG15Per.Text);
            }

            if (Conversion.Val(txtLTCG20Per.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
            }

            if (Conversion.Val(txtOtherIncome.Text) == 0)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            }

            // From here to row 28, column 2 is copied directly from text boxes with no fallback,
            // and row 19 is not written.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);

            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);

            // Row 16 is the sum of two text boxes; 50000 and 8000 give 58000.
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

            // lngTotTaxPaid is assigned only inside the dtTaxDetails branch, and strOthMsg starts
            // as null, which string concatenation treats as empty.
            long lngTotTaxPaid;
            string strOthMsg = default;
            string strAddDeduct;


            System.Data.DataTable dtTemp;
            long lngAmt = 0;
            double dblTaxPaid;
            // Column 1 is written only when dtTaxDetails has at least one row, and only row 0 is
            // read. With no rows, column 1 keeps its earlier contents, but the reconciliation and
            // highlighting below still run.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // Column 1 receives a value for row 0 here, while column 2 of row 0 is not written
                // anywhere in this method.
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
                // Row 10 first takes OthIncome and then has ClubbingIncome added to it, so the
                // order of these two lines matters: OthIncome 30000 plus ClubbingIncome 5000 gives
                // 35000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Row 11 combines two database fields; row 17 below likewise adds
                // IncomeAfterSetOff and LTCGAfterSetOff.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());

                // Row 20 reads the same text box as column 2 does, so this row always matches
                // unless the text box changes in between.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());

                // Single quotes in strAY are doubled so the year fits inside the SQL string
                // literal, and a null strAY becomes empty. The assessee number is inserted as a
                // number without quotes.
                TPITRMod1.strsql = $"Select sum(AmountClaimed) From TDSDetails Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY='{(TPITRMod1.strAY ?? "").Replace("'", "''")}' and TDSTCS='TCS'";
                // A DBNull result from the sum query becomes 0, and any other result is read with
                // Val. Interaction.IIf evaluates both branch arguments, so the query runs twice.
                lngTotTaxPaid = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql, null)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null))));

                // The TCS sum is split out of the combined TDSTCS field: TDSTCS 50000 with a TCS
                // sum of 8000 puts 42000 in row 22 and 8000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lngTotTaxPaid;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTotTaxPaid;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                // Each step is rounded with Math.Round, which rounds halves to the even neighbour:
                // SAPaid 1200.5 gives 1200 before TaxPaidBeforeSA is added.
                lngAmt = (long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString()));
                lngAmt = (long)Math.Round(lngAmt + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngAmt;


                // A positive TaxOrRefund goes to row 27 and a negative one goes to row 28 as a
                // positive number; zero puts 0 in both. For example, -3500 gives row 27 = 0 and
                // row 28 = 3500.
                dblTaxPaid = Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(dblTaxPaid >= 0d, dblTaxPaid, 0));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(dblTaxPaid <= 0, -dblTaxPaid, 0));

            }

            // When the two payable values differ by less than 10, column 2 is overwritten with
            // column 1 so the highlight loop below does not mark the row. For example, 45003
            // against 45000 differ by 3, so column 2 becomes 45003, while a difference of exactly
            // 10 is left as it is.
            if (Math.Abs(Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // In the refund row, whichever column is larger overwrites the other when the gap is
            // below 10: column 1 = 1205 and column 2 = 1200 makes both 1205. Equal values match
            // neither branch.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) > Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) & Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }
            else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) > Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) & Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value);
            }

            int intRow; 



            // Covers the report sheet's non-empty rows and only ever sets rows to red; it never
            // sets any other colour. Row 17 tolerates differences up to 20 in either direction,
            // while every other row is marked on any inequality, so 17 at 1000 against 1015 stays
            // unmarked but any other row would turn red.
            for (intRow = 0; intRow <= My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1; intRow++)
            {
                if (intRow == 17)
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = System.Drawing.Color.Red;
                    }
                    else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = System.Drawing.Color.Red;
                    }
                }
                else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRow, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRow, 2].Value))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = System.Drawing.Color.Red;
                }
            }

            // CompareString with false is a case-sensitive binary comparison, so only the exact
            // text "Yes" adds this line.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                strOthMsg += "Assessee Opted New Tax Regime Calculation." + Constants.vbCrLf;
            }

            // CompareString treats null as an empty string, so either an empty or a null auditor
            // name adds the non-audited line.
            if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
            {
                strOthMsg += "This Return is Non-Audited." + Constants.vbCrLf;

            }

            // The variable i is not declared in this method, so both loops below use a counter
            // declared elsewhere in the class and leave their last value in it.
            clsITRValidation objValidate;

            // Checks every non-empty row of the 80P sheet. A row is reported when column 0 is
            // "Sec80P2d" and its column 2 amount is greater than term deposit plus dividend
            // income. For example, 40000 + 10000 = 50000 against 60000 in the third row (i = 2)
            // gives "Row No. 3".
            for (i = 0; i <= spr80P_Sheet1.NonEmptyRowCount - 1; i++)
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(spr80P_Sheet1.Cells[i, 0].Value, "Sec80P2d", false),(Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtDividendsIncome.Text))< Conversion.Val(spr80P_Sheet1.Cells[i, 2].Value))))
                {
                    strOthMsg = strOthMsg + "Schedule 80P : 80P in Row No. " + Conversions.ToString(i + 1) + " amount should not be more than sum of Sl.No. (1a+ 1bii) of Schedule OS." + Constants.vbCrLf;
                    
                }
            }

            // The sheet goes through a local because it is passed by ref, and the local is
            // assigned back afterwards, so any replacement made by the callee is kept. The
            // returned text is appended to the warnings.
            objValidate = new clsITRValidation();
            FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
            strOthMsg = strOthMsg + objValidate.OldITRAfterDateFile("5", ref sheetBfCfLosses, 11);
            sprBfCfLosses_Sheet1 = sheetBfCfLosses;
            // strAddDeduct collects each mismatch between database audit amounts and the OI sheet,
            // with a "#. " prefix. It is only added to the warnings if something was found.
            strAddDeduct = "";
           
            TPITRMod1.strsql = $"Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            // A DBNull result from the sum turns into an empty string through ToString, which Val
            // reads as 0. A mismatch is reported only when the sheet cell is lower than the
            // database amount, never when it is higher.
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            if (Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + lngAmt.ToString() + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + Constants.vbCrLf;
            }
            
            // This reads a single Amount for clause '26Bb' rather than a sum, and compares it with
            // OI cell [94,4] in the same way.
            TPITRMod1.strsql = $"Select Amount From Form3CDSection43B Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}' And Clause ='26Bb'";
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            if (Conversion.Val(sprOI_Sheet1.Cells[94, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + lngAmt.ToString() + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[94, 4].Text + Constants.vbCrLf;
            }

            TPITRMod1.strsql = $"Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            // The sheet cell is compared with 30 percent of the summed amount: 200000 gives 60000,
            // so a cell below 60000 is reported. The message prints the product as a double, so it
            // can show a fractional part.
            if (Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) < lngAmt * 0.3)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + (lngAmt * 0.3).ToString() + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + Constants.vbCrLf;
            }
            
            TPITRMod1.strsql = $"Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            if (Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + lngAmt.ToString() + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + Constants.vbCrLf;
            }
            
            // Sums SumReceived for every row whose payment is late or whose dates cannot be read
            // as dates. It then compares the total with OI cell [28,4].
            TPITRMod1.strsql = $"Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            dtTemp = Connect.GetTable(TPITRMod1.strsql);
            lngAmt = 0;
            for (i = 0; i <= dtTemp.Rows.Count - 1; i++)
            {
                // When either date fails IsDate, the row's sum is counted without any date check.
                // When both dates are valid, the sum is counted only if the actual date is
                // strictly later, so a payment five days after the due date counts and one on the
                // due date does not. The total is rounded after each addition.
                if (Information.IsDate(dtTemp.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dtTemp.Rows[i]["DueDateForPayment"].ToString()))
                {
                    if (DateTime.Compare(Conversions.ToDate(dtTemp.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dtTemp.Rows[i]["DueDateForPayment"].ToString())) > 0)
                    {
                        lngAmt = (long)Math.Round(lngAmt + Conversions.ToDouble(dtTemp.Rows[i]["SumReceived"].ToString()));
                    }
                }
                else
                {
                    lngAmt = (long)Math.Round(lngAmt + Conversions.ToDouble(dtTemp.Rows[i]["SumReceived"].ToString()));
                }
            }
            if (Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + lngAmt.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + Constants.vbCrLf;
            }
            
            TPITRMod1.strsql = $"Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            if (Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + lngAmt.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + Constants.vbCrLf;
            }
            
            // txt21e is a single value read from the main record and compared with OI cell [68,4].
            TPITRMod1.strsql = $"Select txt21e From Form3CDMain Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            if (Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + lngAmt.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + Constants.vbCrLf;
            }
            
            TPITRMod1.strsql = $"Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo={TPITRMod1.intAssesseeNo} And AY ='{(TPITRMod1.strAY ?? "").Replace("'", "''")}'";
            lngAmt = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
            if (Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) < lngAmt)
            {
                strAddDeduct = strAddDeduct + "#. Audit Report Form 3CD Clause 21C (Amount Inadmissible) Amount Rs. " + lngAmt.ToString() + " and Schedule OI Sr.No 8(h) Rs. " + sprOI_Sheet1.Cells[61, 4].Text + Constants.vbCrLf;
            }
            // The heading is added only when at least one audit mismatch was found, and always
            // before the collected mismatch lines.
            if (Operators.CompareString(strAddDeduct, "", false) != 0)
            {
                strOthMsg = strOthMsg + "Audit Report Form 3CD Details....." + Constants.vbCrLf;
                strOthMsg = strOthMsg + strAddDeduct;
            }

            // The label receives every warning in the order it was built: the regime line, the
            // audit line, 80P rows, validation text and then the audit mismatches.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strOthMsg;
        }

        #endregion
    }
}
