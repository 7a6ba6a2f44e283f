/*
 * Fills the computation-details report form from this return-entry form, then builds a list of
 * reminders and cross-check notes for the user. Column 2 of the report sheet gets the figures now
 * on this form. When a summary text box is zero or blank, it falls back to cells of the schedule
 * spreadsheets. Column 1 gets values from the first row of dtTaxDetails plus a few database
 * queries. The two columns are then compared row by row, and rows that differ are shaded light
 * pink. Amounts from clsAuditReportValidation are then checked against Schedule OI cells, and all
 * collected notes go into the report form's lblOthMsg label.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Works entirely on the default instance of frmComputationDetails and returns nothing, so
        /// whatever it writes stays on that instance until the next call refills it; it also reuses
        /// the class member i as a loop counter, overwriting whatever it held.
        /// </summary>
        private void ComputationDetails()
        {
            // Strings.Trim strips only the ends, so a blank middle name turns "A" + " " + "" + " "
            // + "B" into "A  B" with two spaces kept in the middle.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // The report form is shown before any cell is filled, so every later write lands in
            // the already visible instance; rows shaded pink by an earlier call are not reset
            // anywhere in this method.
            ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
            ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Conversion.Val reads only the leading numeric part and accepts just the period as a
            // decimal point, so "1,20,000" becomes 1 and a blank box becomes 0; every column 2
            // figure below is parsed the same way.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            // A zero or blank txtHPIncome counts as not entered and txtHousePropIncome is used
            // instead; for example HPIncome "" with HousePropIncome "45000" puts 45000 in row 1.
            if (Conversion.Val(txtHPIncome.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                // A non-zero txtHPIncome always takes priority over the house property box.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // With no business profit typed, row 2 takes set-off cell [7,3] multiplied by -1, so
            // 12000 held there is reported as -12000.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0d)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)) != 0d)
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[7, 3].Value)) * -1d;
                }
                else
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[7, 3].Value)) * -1d;
                }
            }
            else
            {
                // A non-zero business profit box replaces the schedule figure entirely.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            // Row 3 uses the speculative box when non-zero. Otherwise, with business profit zero
            // or more, set-off cell [4,4] is used only when set-off [3,3] and SchBP [106,5] are
            // both positive, else SchBP [106,5]. With negative business profit, SchBP [106,5] is
            // used when SchBP [74,5] is negative, else set-off [4,4]. Example: profit 0,
            // [3,3]=500, [106,5]=0 fails the second test and writes 0 from [106,5].
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0d)
            {
                if (Conversion.Val(txtPGFromBusiness.Text) >= 0d)
                {
                    // The single & evaluates both comparisons every time; the outcome matches a
                    // short-circuit && because both sides are plain reads.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)) > 0d
                        & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value)) > 0d)
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 
                            Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                    }
                    else
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 
                            Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value));
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[74, 5].Value)) < 0d)
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 
                        Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[106, 5].Value));
                }
                else
                {
                    ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 
                        Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 
                    Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            // Specified business profit falls back to SchBP cell [113,5] when its box is zero or
            // blank.
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 
                    Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[113, 5].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 
                    Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // Each capital-gain row follows one pattern: a non-zero text box wins, otherwise the
            // report shows the negated cell from row 11 of sprCGSetOffLOsses, so 5000 there
            // appears as -5000. Source columns 3, 4, 5, 6, 8, 9 and 10 feed report rows 5, 29, 6,
            // 7, 8, 30 and 9 in that order.
            if (Conversion.Val(txtSTCG15Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 
                    Conversion.Val(txtSTCG15Per.Text);
            }
            // Report row 29 sits out of sequence; its column 1 partner is the STCG20 field of
            // dtTaxDetails.
            if (Conversion.Val(txtSTCG20Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = 
                    Conversion.Val(txtSTCG20Per.Text);
            }
            if (Conversion.Val(txtSTCG30Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 
                    Conversion.Val(txtSTCG30Per.Text);
            }
            if (Conversion.Val(txtSTCGAppRate.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 
                    Conversion.Val(txtSTCGAppRate.Text);
            }
            // Column 7 of the set-off row is not read; the long-term rows start at column 8.
            if (Conversion.Val(txtLTCG10Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = 
                    Conversion.Val(txtLTCG10Per.Text);
            }
            // Row 30 pairs with the LTCG125 field of dtTaxDetails in column 1.
            if (Conversion.Val(txtLTCG125Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = 
                    Conversion.Val(txtLTCG125Per.Text);
            }
            if (Conversion.Val(txtLTCG20Per.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 
                    -Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value));
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 
                    Conversion.Val(txtLTCG20Per.Text);
            }
            // txtOtherIncome takes priority; only when it is zero or blank does txtIncomeFrmOthSrc
            // fill row 10.
            if (Conversion.Val(txtOtherIncome.Text) == 0d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = 
                    Conversion.Val(txtIncomeFrmOthSrc.Text);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = 
                    Conversion.Val(txtOtherIncome.Text);
            }

            // From here to row 28, column 2 is copied straight from text boxes with no fallback;
            // row 19 is not written and keeps whatever the sheet held.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = 
                Conversion.Val(txtRaceHorseIncome.Text);
            // Rows 13, 14 and 15 receive no column 1 value in this method, so the comparison loop
            // checks these figures against whatever column 1 already held.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = 
                Conversion.Val(txtLossesOfCurrentYear.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = 
                Conversion.Val(txtGrossTotalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = 
                Conversion.Val(txtSplIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = 
                Conversion.Val(txtDeductionChapVIA.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = 
                Conversion.Val(txtBalanceTotalIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = 
                Conversion.Val(txtAgriIncome.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = 
                Conversion.Val(txtLossesOfCrYear.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = 
                Conversion.Val(txtNetTaxLiability.Text);
            // Rows 22 to 24 line up with the TDS and TCS split and the advance tax that column 1
            // builds from dtTaxDetails below.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = 
                Conversion.Val(txtTDSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = 
                Conversion.Val(txtTCSPaid.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = 
                Conversion.Val(txtAdvTaxPaid.Text);
            // Row 25 adds the 140B box to self-assessment tax, so 3000 + 2000 gives 5000; column 1
            // of the same row also includes 140B(1) payments, keeping the two columns comparable.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = 
                Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            // Total taxes paid gets the 140B figure added as well, so row 26 exceeds
            // txtTotalTaxesPaid whenever txtITRUTax140B is non-zero; column 1 of row 26 is not set
            // in this method.
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = 
                Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = 
                Conversion.Val(txtITRUTaxDue.Text);
            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = 
                Conversion.Val(txtRefund.Text);

            // lngAmount is reused: first for the self-assessment total in column 1, then for every
            // audit-report amount compared further down.
            long lngAmount = 0L;
            // Holds the summed TCS claimed, which is later split out of the combined TDS/TCS
            // figure.
            long lngTCS = 0L;

            // Column 1 is filled only when dtTaxDetails has at least one row, and only Rows[0] is
            // read; with an empty table column 1 keeps its earlier contents and the loop compares
            // against those.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // A DBNull field becomes an empty string through ToString, and Val of an empty
                // string is 0, so absent database values read as 0 throughout this block.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                // Row 10 is first set to OthIncome and then raised by ClubbingIncome, so 8000 and
                // 2000 leave 10000; the plain OthIncome write must stay ahead of this one.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = 
                    Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + 
                    Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                // Row 11 adds CasualIncome and TaxableDividend, to be compared with txtIncSplRate
                // in column 2.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + 
                    Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                // Row 17 sums IncomeAfterSetOff and LTCGAfterSetOff; this is the row the loop
                // compares with a tolerance of 20 rather than strict equality.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + 
                    Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                // Row 20 in column 1 comes from the same text box as column 2, so the two always
                // match and row 20 is not shaded.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = 
                    Conversion.Val(txtLossesOfCrYear.Text);
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = 
                    Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
                // Sums AmountClaimed over TCS rows in TDSDetails for the current assessee and
                // year; single quotes in strAY are doubled so the year stays inside its SQL
                // literal. The query text lives in TPITRMod1.strsql, which the later queries
                // overwrite.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + 
                    " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' and TDSTCS='TCS'";
                // IIf evaluates both of its arguments, so Getsqlvalue runs the same query twice:
                // once for the DBNull test and once for the value that ToLong converts.
                lngTCS = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, 
                    Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // The stored TDSTCS figure holds both kinds, so the TCS sum is taken off for row
                // 22 and shown alone in row 23; TDSTCS 50000 with TCS 8000 gives 42000 and 8000.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = 
                    Conversion.Val(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Interaction.IIf(
                    Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"])), 0, 
                    RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["TDSTCS"]))))) - lngTCS;
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = 
                    RuntimeHelpers.GetObjectValue(lngTCS);
                // Advance tax goes to row 24, with the IIf choosing 0 when the field is DBNull.
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = 
                    Conversion.Val(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Interaction.IIf(
                    Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])), 0, 
                    RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["AdvTaxPaid"])))));
                // Self-assessment tax for column 1 is SAPaid plus the summed 140B(1) payments plus
                // TaxPaidBeforeSA, e.g. 4000 + 2000 + 1000 = 7000. Each step uses Math.Round,
                // which rounds halves to the even number, and the checked cast throws
                // OverflowException if a total leaves the long range.
                lngAmount = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + 
                    " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' AND PaymentType = '140B(1)'";
                // The query result is turned into text and parsed with Val, so a DBNull result
                // becomes "" and adds 0.
                lngAmount = checked((long)Math.Round(lngAmount + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                lngAmount = checked((long)Math.Round(lngAmount + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = RuntimeHelpers.GetObjectValue(lngAmount);
                // Column 1 of row 27 takes Taxdue from the ITRU table for the same assessee and
                // year.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And " +
                    "AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = 
                    Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }

            // When column 1 exceeds column 2 by less than 10, or column 2 is the larger, column 2
            // is overwritten with column 1 so the row is not shaded. Example: 1005 against 1000
            // differs by 5, so column 2 becomes 1005; 1020 against 1000 is left and shows as a
            // mismatch.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - 
                Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = 
                    Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
            }
            // Row 28 follows the same rule for the refund; column 1 of row 28 is not written in
            // this method, so the test uses whatever that cell already holds.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - 
                Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10d)
            {
                ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = 
                    Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
            }

            // oth collects every note as lines ending in CR LF; it starts as null, which string
            // concatenation treats as empty.
            string oth = null;
            clsITRValidation objFile;
            clsAuditReportValidation objFile1;

            // Walks the report's non-empty rows with a checked short counter; with no such rows
            // lastRow is -1 and the body never runs. A row is shaded light pink when its two
            // columns, parsed with Val, differ, with special rules for row 17 and rows 5 to 9;
            // rows 29 and 30 fall under the plain rule.
            for (short lastRow = checked((short)(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= lastRow; row = checked((short)unchecked(row + 1)))
            {
                // Row 17 tolerates a difference of up to 20 either way: 1000 against 1015 stays
                // unshaded, while 1000 against 1025 or 1025 against 1000 is shaded.
                if (row == 17)
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - 
                        Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 
                        20d)
                    {
                        // Shading only ever adds colour here; nothing in this method turns a row
                        // back from pink.
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)row].BackColor = System.Drawing.Color.LightPink;
                    }
                    else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - 
                        Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20d)
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)row].BackColor = System.Drawing.Color.LightPink;
                    }
                }
                else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)row, 1].Value)) != 
                    Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)row, 2].Value)))
                {
                    // For rows 5 to 9 a difference alone is not enough: Connect.AmtDiff must
                    // return something other than 1 before the row is shaded, so some differences
                    // in these capital-gain rows stay unmarked.
                    if (row >= 5 & row <= 9)
                    {
                        if (Connect.AmtDiff(Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)row, 1].Value)), 
                            Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)row, 2].Value))) != 1 && 
                            Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)row, 1].Value)) != 
                            Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[(int)row, 2].Value)))
                        {
                            ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)row].BackColor = System.Drawing.Color.LightPink;
                        }
                    }
                    else
                    {
                        ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[(int)row].BackColor = System.Drawing.Color.LightPink;
                    }
                }
            }

            // Writes the same trimmed name again after all sheet updates.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);

            // CompareString with textCompare false is a binary, case-sensitive match, so only the
            // exact text "Yes" adds the new-regime note.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                oth = oth + "Assessee Opted New Tax Regime Calculation.\r\n";
            }
            // The audit check runs only when no auditor name is entered. Any partner row whose
            // column 2 is exactly "Y" counts as audited; with no partner rows the loop is skipped
            // and the non-audited note is added.
            if (Operators.CompareString(txtAuditorName.Text, "", false) == 0)
            {
                bool blnAudited = false;
                var lastPartner = checked(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1);
                // i is not declared in this method, so this loop writes a member of the class, and
                // its last value stays there after the method ends.
                for (i = 0; i <= lastPartner; i++)
                {
                    if (Operators.CompareString(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text, "Y", false) == 0)
                    {
                        blnAudited = true;
                    }
                }
                if (!blnAudited)
                {
                    oth = oth + "This Return is Non-Audited.\r\n";
                }
            }

            // Added unconditionally, so oth is never empty by the time it reaches the label; the
            // amount is printed with Double.ToString, so 125000 appears without separators.
            oth = oth + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
            // The Form 67 reminder appears when relief under sections 90 and 91 together exceeds
            // zero; a negative in one box can cancel a positive in the other.
            if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0d)
            {
                oth = oth + "Claimed Relief u/s 90/91 so don't forget to furnishing of Form 67.\r\n";
            }
            // Section 89 relief gets its own reminder, independent of the 90/91 check.
            if (Conversion.Val(txtRelief89.Text) > 0d)
            {
                oth = oth + "Claimed Relief u/s 89 so don't forget to furnishing of Form 10E online.\r\n";
            }

            // Checked subtraction gives -1 for an empty deduction sheet, which skips the loop.
            var lastDeduction = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= lastDeduction; i++)
            {
                // Each matching row appends its note again, so one row coded 80IA and another
                // coded 80IB produce the 10CCB reminder twice; codes in column 0 are matched
                // exactly and case-sensitively.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80IA", false) == 0 | 
                    Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80IB", false) == 0)
                {
                    oth = oth + "If Deduction u/s 80-I (7) or u/s 80-IA (7) or u/s 80-IB is claimed so don't forget to Fill Form 10CCB.\r\n";
                }
                // The 80JJAA reminder follows the same per-row rule and can also repeat.
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80JJAA", false) == 0)
                {
                    oth = oth + "If Deduction u/s 80JJAA is claimed so don't forget to submit Form 10DA.\r\n";
                }
            }

            // A Schedule 10AA total above zero triggers the 56F reminder.
            if (Conversion.Val(txtTotalSch10AA.Text) > 0d)
            {
                oth = oth + "If Deduction u/s 10A/10AA is claimed so don't forget to submit Form 56F.\r\n";
            }

            // Each partner firm marked exactly "N" in column 2 gets its own line naming the firm
            // from column 0; rows marked anything else add nothing here.
            for (short lastFirm = checked((short)(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)), firm = 0; firm <= lastFirm; firm = checked((short)unchecked(firm + 1)))
            {
                if (Operators.CompareString(sprSchIFPartenerDetail_Sheet1.Cells[(int)firm, 2].Text, "N", false) == 0)
                {
                    oth = oth + "Schedule IF - Firm " + sprSchIFPartenerDetail_Sheet1.Cells[(int)firm, 0].Text + " is not Audited.\r\n";
                }
            }

            // The bf/cf sheet passes through a local because OldITRAfterDateFile takes it by ref;
            // whatever the call leaves in the local is assigned back to sprBfCfLosses_Sheet1, and
            // the returned text is appended to oth.
            objFile = new clsITRValidation();
            var bfCfSheet = sprBfCfLosses_Sheet1;
            oth += objFile.OldITRAfterDateFile("3", ref bfCfSheet, 11);
            sprBfCfLosses_Sheet1 = bfCfSheet;

            // One clsAuditReportValidation instance serves every check below. Each check rounds
            // the audit amount to a long, skips zero amounts, and adds a line quoting both figures
            // when column 4 of the given Schedule OI row differs. The cell is compared as a double
            // with the rounded long, so a cell holding 100.4 against an audit amount of 100 still
            // reports.
            objFile1 = new clsAuditReportValidation();
            // The clause result goes through ToString and Val, so a non-numeric return becomes 0
            // and the check is skipped.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause16A().ToString())));

            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[11, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 16A Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 5(a) Rs. " + sprOI_Sheet1.Cells[11, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause16B().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[12, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 16B Amount Rs. " + 
                    lngAmount.ToString() + " and Schedule OI Sr.No 5(b) Rs. " + sprOI_Sheet1.Cells[12, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause16C().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[13, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 16C Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 5(C) Rs. " + sprOI_Sheet1.Cells[13, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause16D().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[14, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 16D Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 5(D) Rs. " + sprOI_Sheet1.Cells[14, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause20A().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[20, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 20A Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 6(C) Rs. " + sprOI_Sheet1.Cells[20, 4].Text + "\r\n";
            }

            // Clause20B's return value is not used; the amount is built from the dblAfterDueDate
            // and dblDiffReceived_Paid fields read after the call, each rounded in turn, so 1500.5
            // rounds to 1500 and adding 300 gives 1800.
            objFile1.Clause20B();
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblAfterDueDate)));
            lngAmount = checked((long)Math.Round(lngAmount + Conversion.Val(objFile1.dblDiffReceived_Paid)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 20(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
            }

            // Clause20i is likewise called before dbl21i is read for OI row 21.
            objFile1.Clause20i();
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dbl21i)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[21, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 20i Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 6(d) Rs. " + sprOI_Sheet1.Cells[21, 4].Text + "\r\n";
            }

            // Clause21ia is called once; the six amounts for OI rows 38, 39, 41, 42, 43 and 44 are
            // then read from fields of the same instance, and row 40 is not checked.
            objFile1.Clause21ia();
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblCapExp)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[38, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(a) Capital Expenditure Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 7(a) Rs. " + sprOI_Sheet1.Cells[38, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblPerExp)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[39, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(a) Personal Expenditure Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 7(b) Rs. " + sprOI_Sheet1.Cells[39, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblAdvExp)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[41, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(a) Advertisement expenditure Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 7(d) Rs. " + sprOI_Sheet1.Cells[41, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblViolationLawExp)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[42, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(a) penalty or fine by violation of any law Amount Rs. " + 
                    lngAmount.ToString() + " and Schedule OI Sr.No 7(e) Rs. " + sprOI_Sheet1.Cells[42, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblOthPenaltyExp)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[43, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(a) any other Penalty or Amount Rs. " + 
                    lngAmount.ToString() + " and Schedule OI Sr.No 7(f) Rs. " + sprOI_Sheet1.Cells[43, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dblProhibitedExp)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[44, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(a) Expenditure incurred for any purpose which is an offense " +
                    "or which is prohibited by law Amount Rs. " + lngAmount.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + 
                    sprOI_Sheet1.Cells[44, 4].Text + "\r\n";
            }

            // Clause21g and the calls after it return their amounts directly rather than through
            // fields.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21g().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[45, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(g) Amount of any liability of a contingent nature Amount Rs. " + 
                    lngAmount.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[45, 4].Text + "\r\n";
            }

            // Row 49 uses strict inequality, unlike the next three checks.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21bia_bib().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[49, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21B(i)(A) and 21B(i)(B) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(a) Rs. " + sprOI_Sheet1.Cells[49, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21biia_biib().ToString())));
            // Reports only when the OI cell is below 30 percent of the audit amount: an audit
            // figure of 100000 sets the bar at 30000, so 25000 reports and 40000 does not.
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[50, 4].Value)) < lngAmount * 0.3)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21B(ii)(A) and 21B(ii)(B) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(b) Rs. " + sprOI_Sheet1.Cells[50, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21biiia_biiib().ToString())));
            // Here and for clause 21(b)(vii) a note appears only when the OI figure is smaller
            // than the audit amount; a larger OI figure passes.
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[51, 4].Value)) < lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21B(iii)(A) and 21B(iii)(B) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(c) Rs. " + sprOI_Sheet1.Cells[51, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21bvii().ToString())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value)) < lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD clause 21(b)(vii) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(d) Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
            }

            // dbl21bv and dbl21bvi have no call of their own just before them; they are read as
            // the earlier calls on objFile1 left them.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dbl21bv)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(b)(v) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(f) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dbl21bvi)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(b)(vi) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(g) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
            }

            // Clause21C's result goes straight into Val without ToString.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21C())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[56, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(c) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 8A(h) Rs. " + sprOI_Sheet1.Cells[56, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause21da())));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[62, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(d)(A) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[62, 4].Text + "\r\n";
            }

            // dbl21e and dbl21f also read existing field values, for OI rows 63 and 64.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dbl21e)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(e) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[63, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.dbl21f)));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 21(d) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 9(d) Rs. " + sprOI_Sheet1.Cells[64, 4].Text + "\r\n";
            }

            // Clause26Aa_Ba takes a clause code and a section text; the "26Aa" calls feed OI rows
            // 68 to 73 and then 75, so row 74 is not checked. Only this first call wraps its
            // result in Val; the rest hand it straight to Math.Round.
            lngAmount = checked((long)Math.Round(Conversion.Val(objFile1.Clause26Aa_Ba("26Aa", "43B(a)"))));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 10(a) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Aa", "43B(b)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 10(b) Rs. " + sprOI_Sheet1.Cells[69, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Aa", "43B(c)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 10(c) Rs. " + sprOI_Sheet1.Cells[70, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Aa", "43B(d)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[71, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 10(d) Rs. " + sprOI_Sheet1.Cells[71, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Aa", "43B(e)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[72, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 10(e) Rs. " + sprOI_Sheet1.Cells[72, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Aa", "43B(f)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[73, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 10(f) Rs. " + sprOI_Sheet1.Cells[73, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Aa", "43B(g)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[75, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lngAmount.ToString() +
                    " and Schedule OI Sr.No 10(g) Rs. " + sprOI_Sheet1.Cells[75, 4].Text + "\r\n";
            }

            // Switches to the "26Bb" code for OI rows 79 to 86, where the extra section 43B(da)
            // takes row 83.
            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(a)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[79, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(a) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(a) Rs. " + sprOI_Sheet1.Cells[79, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(b)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[80, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(b) Rs. " + sprOI_Sheet1.Cells[80, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(c)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(c) Rs. " + sprOI_Sheet1.Cells[81, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(d)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[82, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(d) Rs. " + sprOI_Sheet1.Cells[82, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(da)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[83, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(da) Rs. " + sprOI_Sheet1.Cells[83, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(e)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[84, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(e) Rs. " + sprOI_Sheet1.Cells[84, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(f)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[85, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(f) Rs. " + sprOI_Sheet1.Cells[85, 4].Text + "\r\n";
            }

            lngAmount = checked((long)Math.Round(objFile1.Clause26Aa_Ba("26Bb", "43B(g)")));
            if (lngAmount != 0L && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[86, 4].Value)) != lngAmount)
            {
                oth = oth + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lngAmount.ToString() + 
                    " and Schedule OI Sr.No 11(g) Rs. " + sprOI_Sheet1.Cells[86, 4].Text + "\r\n";
            }

            // The collected notes replace the label's text in one assignment; because the
            // exempt-income line is always added, the label never ends up empty.
            ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = oth;
        }
    }
}
