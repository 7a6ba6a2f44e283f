/*
 * Builds a side-by-side check of the return's figures on the computation details form and collects
 * warning notes for display there. Column 2 of the report grid is filled from this form's text
 * boxes and schedule sheets. Column 1 is filled from the first row of dtTaxDetails and from
 * database queries. Payable and refund figures within a small tolerance are then made equal, and
 * any row whose two columns still differ is painted red. The method then checks the regime choice,
 * audit status, the 80P rows, carried-forward losses and several Form 3CD audit tables, and writes
 * all resulting messages to the form's note label.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using ElvaTec;
using ElveTra.My;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
        /// <summary>
        /// Fills report column 2 first and column 1 second, then reconciles and colours rows. The
        /// tolerance checks and the row colouring read both columns, so they must run after both
        /// fills. It returns nothing; all results go to frmComputationDetails.
        /// </summary>
        private void ComputationDetails()
        {
            // The details form is shown and brought forward before its grid is filled. The cells
            // below are written into the form that is already open.
            MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtOrgName.Text);
            MyProject.Forms.frmComputationDetails.Show();
            MyProject.Forms.frmComputationDetails.BringToFront();
            // Conversion.Val reads an empty or non-numeric text box as 0, so a blank
            // house-property income box falls back to the house-property total.
            if (Conversion.Val(txtHPIncome.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPTotal.Text);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // When the business profit box reads 0, the business row takes set-off sheet cell
            // [8,3] with its sign flipped. For example, 12000 there becomes -12000 in the report.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0.0)
            {
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0.0)
                {
                    MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) * -1;
                }
                else
                {
                    MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) * -1;
                }
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            // Chooses the speculative-business figure when its box reads 0. If business profit is
            // 0 or more, it uses set-off cell [4,4] only when set-off [3,3] and SchBP [116,5] are
            // both positive, and otherwise SchBP [116,5]. If business profit is negative, a
            // negative SchBP [80,5] selects SchBP [116,5], and anything else selects set-off
            // [4,4]. For example, with profit 50000, [3,3] = 1000 and [116,5] = 2000, the value
            // comes from [4,4].
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0.0)
            {
                if (Conversion.Val(txtPGFromBusiness.Text) >= 0)
                {
                    // The single & evaluates both comparisons every time; both values must be
                    // positive for the set-off figure to win.
                    if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) > 0 & Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) > 0)
                    {
                        MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                    }
                    else
                    {
                        MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
                    }
                }
                else
                {
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) < 0)
                    {
                        MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
                    }
                    else
                    {
                        MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                    }
                }
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            // A zero specified-business box falls back to SchBP cell [123,5], taken as is with no
            // sign change.
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // Each capital-gains row from here on uses the same fallback. A zero text box takes
            // the negated value from row 11 of the capital-gains set-off sheet, using a different
            // column per rate (3, 4, 5, 6, 8, 9, 10). A nonzero box is copied directly.
            if (Conversion.Val(txtSTCG15Per.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
            }

            // The 20% short-term and 12.5% long-term rows are written to report rows 29 and 30,
            // beyond the refund row 28, rather than between rows 5 and 9.
            if (Conversion.Val(txtSTCG20Per.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTCGAppRate.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
            }

            if (Conversion.Val(txtLTCG10Per.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
            }

            if (Conversion.Val(txtLTCG125Per.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
            }

            if (Conversion.Val(txtLTCG20Per.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
            }

            // A zero other-income box falls back to the income-from-other-sources box.
            if (Conversion.Val(txtOtherIncome.Text) == 0.0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            }

            // Rows 11 to 18 and row 20 are copied straight from their text boxes with no fallback.
            // Row 19 is not written here.
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            // The deductions row adds two boxes, for example 150000 + 20000 = 170000.
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text) + Conversion.Val(txtDeduction10A.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);

            // Rows 21 to 28 take tax liability, taxes paid (TDS, TCS, advance, self-assessment and
            // total), payable and refund from the form's boxes.
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);

            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
            MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // tempLong is reused as scratch space: first the TCS sum, then the self-assessment
            // total, then each Form 3CD amount in turn. Each use overwrites the previous value.
            var tempLong = default(long);

            string strOtherMessage = default;
            clsITRValidation clITRValidation;
            string strMessage;


            // Column 1 is filled only when dtTaxDetails has at least one row. Otherwise column 1
            // keeps whatever the grid already held, and the comparisons below use those values.
            if (dtTaxDetails.Rows.Count > 0)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString()); //Salaries
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString()); //House Property
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString()); //Business
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString()); //Speculative Buss
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString()); //Specified Buss
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString()); //STCG 111a
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString()); //STCG 30
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString()); //STCG normal rate
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString()); //LTCG 10

                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString()); // STCG 20
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString()); //LTCG 12.5
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString()); //LTCG 20
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString()); //Other sources
                // This must follow the line above, because it adds clubbed income onto the
                // other-sources value already in the cell. For example, 30000 + 5000 gives 35000.
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString()); //Clubbed
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString()); //Income from spl rate
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString()); //Race horse
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString()); //Balance Total Income
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());

                // Row 20 takes the same text box in both columns, so the two values match and the
                // row never turns red.
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);


                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());

                // Sums the TCS amounts claimed for the current assessee and year, so they can be
                // split out of the combined TDS/TCS figure.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                // A DBNull sum, which occurs when no TCS rows exist, is replaced by 0 before the
                // conversion to long.
                tempLong = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // TDS alone is the combined figure minus TCS. For example, TDSTCS 15000 and a TCS
                // sum of 2000 give 13000 in row 22 and 2000 in row 23.
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - tempLong;
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = tempLong;
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                // Self-assessment tax is rounded, added to tax paid before self-assessment, and
                // rounded again. The checked casts throw OverflowException if a value exceeds the
                // long range.
                tempLong = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                tempLong = checked((long)Math.Round(tempLong + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = tempLong;

                double temp;
                // One signed figure is split in two: a positive value goes to payable (row 27) and
                // a negative one to refund (row 28) as a positive amount. For example, -4500 gives
                // 0 and 4500, and 0 gives 0 in both.
                temp = Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString());
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Interaction.IIf(temp >= 0, temp, 0);
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Interaction.IIf(temp <= 0, -temp, 0);
            }

            // If column 1's payable exceeds column 2's by less than 10, or column 2's is as large
            // or larger, column 2 is overwritten with column 1. For example, 1000 against 995
            // gives a difference of 5, so both become 1000 and the row is not flagged.
            if (Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // The refund row is reconciled in both directions. If either column exceeds the other
            // by less than 10, the smaller one takes the larger value. For example, 4500 against
            // 4495 makes both 4500.
            if ((Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) > Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) & Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }
            else if ((Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) > Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) & Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) - Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) < 10)
            {
                MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value);
            }
            // The short loop counter is incremented with checked, so it would throw if the row
            // count exceeded the short range. The loop visits every row up to the last non-empty
            // one.
            short row;
            var loopTo = (short)(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
            for (row = 0; row <= loopTo; row = checked((short)(row + 1)))
            {
                // Row 17, the balance total income, allows a difference of up to 20 either way
                // before it is painted red. For example, 100000 against 100015 stays uncoloured,
                // but 100000 against 100025 is flagged.
                if (row == 17)
                {
                    if (Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20)
                    {
                        MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                    else if (Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20)
                    {
                        MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                    }
                }
                else if (Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value) != Conversion.Val(MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value))
                {
                    MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = Color.Red;
                }
            }

            // With the last argument false, CompareString compares as binary, so only the exact
            // text "Yes" adds the new-regime note. Each note ends with CRLF so the label shows one
            // note per line.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                strOtherMessage = strOtherMessage + "Assessee Opted New Tax Regime Calculation.\r\n";
            }

            // An empty auditor name marks the return as non-audited in the notes.
            if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
            {
                strOtherMessage = strOtherMessage + "This Return is Non-Audited.\r\n";
            }

            // Scans each non-empty row of the 80P sheet using the shared counter i. A row whose
            // column 0 is exactly "Sec80P2d" is flagged when its amount in column 2 exceeds
            // term-deposit plus dividend income. For example, 60000 against 40000 + 10000 is
            // flagged.
            var loopTo1 = checked(spr80P_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo1; i = checked(i + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(spr80P_Sheet1.Cells[i, 0].Value, "Sec80P2d", false), Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtDividendsIncome.Text) < Conversion.Val(spr80P_Sheet1.Cells[i, 2].Value))))
                {
                    // The message shows a 1-based row number, so sheet index 0 is reported as row
                    // 1.
                    strOtherMessage = strOtherMessage + "Schedule 80P : 80P in Row No. " + checked(i + 1).ToString() + " amount should not be more than sum of Sl.No. (1a+ 1bii) of Schedule OS.\r\n";
                }
            }

            // The validator receives the losses sheet through a local ref variable. It returns
            // text that is appended to the notes.
            clITRValidation = new clsITRValidation();
            FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
            strOtherMessage = strOtherMessage + clITRValidation.OldITRAfterDateFile("5", ref sheetBfCfLosses, 11);
            // The local is assigned back to the field so that any sheet set through the ref
            // parameter reaches the form.
            sprBfCfLosses_Sheet1 = sheetBfCfLosses;
            // strMessage gathers only the Form 3CD mismatches, which are added under a heading at
            // the end if there are any.
            strMessage = "";

            // Each of the audit checks below follows the same pattern. It reads a database amount
            // for the current assessee and year, rounds it to long, and reports when the matching
            // Schedule OI cell in column 4 is smaller. A DBNull result becomes an empty string
            // under ToString, so Val gives 0 and no message appears unless the cell is negative.
            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            if (Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + tempLong.ToString() + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
            }

            TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            if (Conversion.Val(sprOI_Sheet1.Cells[94, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + tempLong.ToString() + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[94, 4].Text + "\r\n";
            }

            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            // This check compares against 30% of the summed payments rather than the full sum. For
            // example, 100000 gives a threshold of 30000, and that double value is printed in the
            // message.
            if (Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) < tempLong * 0.3)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + tempLong * 0.3 + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
            }

            TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            if (Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + tempLong.ToString() + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
            }

            // The employee-contribution rows are loaded as a table because each row's dates must
            // be tested separately.
            TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            DataTable tempDataTable1;
            tempDataTable1 = Connect.GetTable(TPITRMod1.strsql);
            // tempLong is reset to 0 here because it now accumulates a running total instead of
            // holding a single query result.
            tempLong = 0;
            var loopTo2 = checked(tempDataTable1.Rows.Count - 1);
            for (i = 0; i <= loopTo2; i = checked(i + 1))
            {
                // A row counts toward the total when its actual payment date is later than its due
                // date. For example, due on the 15th and paid on the 20th is counted, while a row
                // paid on or before the due date is skipped.
                if (Information.IsDate(tempDataTable1.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(tempDataTable1.Rows[i]["DueDateForPayment"].ToString()))
                {
                    if (DateTime.Compare(Conversions.ToDate(tempDataTable1.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(tempDataTable1.Rows[i]["DueDateForPayment"].ToString())) > 0)
                    {
                        tempLong = checked((long)Math.Round(tempLong + Conversions.ToDouble(tempDataTable1.Rows[i]["SumReceived"].ToString())));
                    }
                }
                else
                {
                    // If either date does not parse as a date, the row's sum received is counted
                    // anyway.
                    tempLong = checked((long)Math.Round(tempLong + Conversions.ToDouble(tempDataTable1.Rows[i]["SumReceived"].ToString())));
                }
            }
            if (Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + tempLong.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
            }

            TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            if (Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + tempLong.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + "\r\n";
            }

            // This reads a single stored value, not a sum, from the main Form 3CD record.
            TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            if (Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + tempLong.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
            }

            TPITRMod1.strsql = "Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            tempLong = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            if (Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) < tempLong)
            {
                strMessage = strMessage + "#. Audit Report Form 3CD Clause 21C (Amount Inadmissible) Amount Rs. " + tempLong.ToString() + " and Schedule OI Sr.No 8(h) Rs. " + sprOI_Sheet1.Cells[61, 4].Text + "\r\n";
            }

            // The heading and the audit mismatch lines are added only when at least one audit
            // check produced a message.
            if (Operators.CompareString(strMessage, "", false) != 0)
            {
                strOtherMessage = strOtherMessage + "Audit Report Form 3CD Details.....\r\n";
                strOtherMessage = strOtherMessage + strMessage;
            }

            // All gathered notes replace the label text in one assignment. An empty string clears
            // the label when no check produced a note.
            MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strOtherMessage;
        }
	}
}
