/*
 * Fills the report grid on the computation-details form with two columns of figures and then
 * checks the return for gaps. Column 2 gets the figures from this form's text boxes and schedule
 * grids, with a fallback wherever a typed total is zero. Column 1 gets figures from the first row
 * of dtTaxDetails plus tax sums read from the database. Rows where the two columns disagree are
 * shaded pink, so both columns must be filled before the shading loop runs. A message listing
 * empty schedules and Form 3CD amounts that exceed Schedule OI is then put on the form's lblOthMsg
 * label; each query is built in the shared TPITRMod1.strsql from intAssesseeNo and strAY.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Reads this form's controls and the database, and writes only to the computation-details
        /// form; it returns nothing. Grid rows are fixed report lines: [r, 1] holds the stored
        /// figure and [r, 2] holds the figure from this form.
        /// </summary>
        private void ComputationDetails()
        {
            // The default instance from My.MyProject.Forms is shown and raised before its cells
            // are written, so every later write goes to that same visible instance.
            My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();

            // For most income rows below, a non-zero typed total wins; a zero means "not entered"
            // and another source is used, here txtHousePropIncome.
            if (Conversion.Val(txtHPIncome.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
            }

            // With no typed business profit, column 2 comes from the set-off grid's cell [9, 3]
            // negated. Both branches of the check on cell [3, 3] write that same value.
            if (Conversion.Val(txtPGFromBusiness.Text) == 0d)
            {
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[9, 3].Value) * -1d;
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[9, 3].Value) * -1d;
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
            }

            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0d)
            {
                // Speculative-profit choice, using Schedule BP cells [107, 5] and [113, 5]. Both
                // negative gives [113, 5]. [107, 5] negative and [113, 5] positive gives set-off
                // cell [4, 4]. Example: -500 and 2000 takes [4, 4]. Any other mix, including [113,
                // 5] equal to zero, falls to [113, 5].
                if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0d & Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
                }
                else if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0d & Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) > 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }

            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0d)
            {
                // A negative Schedule BP [107, 5] switches the specified-business figure to
                // set-off cell [5, 4]; zero or positive uses Schedule BP [120, 5].
                if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0d)
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }
                else
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
                }
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }

            // The four capital-gains rows (29, 6, 7 and 30) share one rule. A zero text box takes
            // row 11 of the capital-gains set-off grid, negated, from columns 4, 5, 6 and 9
            // respectively. Example: a set-off cell of 3000 shows as -3000.
            if (Conversion.Val(txtSTCG20Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
            }

            if (Conversion.Val(txtSTCG30Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
            }

            if (Conversion.Val(txtSTGCAppRate.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTGCAppRate.Text);
            }

            if (Conversion.Val(txtLTCG125Per.Text) == 0d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value);
            }
            else
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
            }

            // The remaining column-2 rows are straight copies of this form's totals.
            // Conversion.Val turns blank or non-numeric text into 0, so an empty box shows 0
            // rather than raising an error.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
            // Row 16 is the sum of two boxes. Example: Chapter VI-A 150000 plus 10A 20000 gives
            // 170000.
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

            // v_TCSPaid first holds the TCS sum and is later reused as the holder for each Form
            // 3CD amount fetched further down.
            long v_SAPaid = 0;
            long v_TCSPaid = 0;
            double TaxPayable = 0d;

            // Column 1 is written only when dtTaxDetails has a row, and only Rows[0] is read. With
            // an empty table, column 1 keeps whatever the grid already held, and the checks below
            // compare against that.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // IIf evaluates both its arguments, and a DBNull field maps to 0 before Val
                // converts it.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SalIncome"]), 0, dtTaxDetails.Rows[0]["SalIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["HPIncome"]), 0, dtTaxDetails.Rows[0]["HPIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"]));
                // These two fields go through ToString without the DBNull check used on the other
                // rows.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"]));
                // Row 10 in column 1 is other income plus clubbed income, added to the value just
                // written. Example: 40000 + 10000 gives 50000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"]));
                // Rows 11 and 20 take column 1 from the same text boxes as column 2, so these two
                // rows match in the shading loop whenever dtTaxDetails has a row.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(txtIncSplRate.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
                // Row 17, the total income line, is income after set-off plus LTCG after set-off.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AgriIncome"]), 0, dtTaxDetails.Rows[0]["AgriIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxAftRelief"]), 0, dtTaxDetails.Rows[0]["TaxAftRelief"]));

                // Sums the TCS entries claimed for this assessee and year so the combined TDSTCS
                // figure can be split into two rows.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'" + "";
                v_TCSPaid = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
                // TDS is the combined figure minus TCS. Example: TDSTCS 12000 with TCS 2000 gives
                // 10000 in row 22 and 2000 in row 23.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"])) - v_TCSPaid;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = v_TCSPaid;

                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"]));

                // Self-assessment tax is SAPaid rounded to a whole number, then TaxPaidBeforeSA
                // added to it. Example: 5000 and 1500 give 6500 in row 25.
                v_SAPaid = (long)Math.Round(Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"])));
                v_SAPaid = Conversions.ToLong(Operators.AddObject(v_SAPaid, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));

                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = v_SAPaid;

                // TaxOrRefund is split by sign. A positive value goes to row 27 (payable), a
                // negative value stays negative in row 28 (refund), and zero puts 0 in both.
                TaxPayable = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxOrRefund"]), 0, dtTaxDetails.Rows[0]["TaxOrRefund"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Interaction.IIf(TaxPayable >= 0d, TaxPayable, 0);
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Interaction.IIf(TaxPayable <= 0d, TaxPayable, 0);
            }

            // When column 1 minus column 2 on the payable row is under 10, column 2 is overwritten
            // with column 1, so the row cannot be shaded later. Example: 1005 and 1000 differ by 5
            // and column 2 becomes 1005. Any column 2 larger than column 1 also gives a negative
            // difference and is replaced.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }

            // The same under-10 rule is applied to the refund row, row 28.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // Walks rows 0 to NonEmptyRowCount - 1 of the report. The row count is an object value
            // here, so the subtraction and the conversion to short are done through the VB runtime
            // helpers. The loop only sets pink and never clears it.
            for (short j = 0, loopTo = Conversions.ToShort(Operators.SubtractObject(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount, 1)); j <= loopTo; j = checked((short)unchecked(j + 1)))
            {
                // Row 17 is allowed a gap of up to 20 either way before it is shaded. Example:
                // 1000 against 1015 stays plain, while 1000 against 1025 turns pink.
                if (j == 17)
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                    }
                    else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                    }
                }
                else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[j, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[j, 2].Value))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                }
            }

            string strMsg = "";
            // An empty auditor-name box is what marks the return as non-audited in the message.
            if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
            {
                strMsg = "This Return is Non-Audited." + "\r\n";
            }

            strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n\r\n";
            strMsg += "List of Schedule not filled......" + "\r\n\r\n";

            // intUDFlag becomes 1 as soon as any Schedule UD row has a non-zero value in column 1
            // or column 3; the schedule counts as unfilled only when every row is zero in both.
            short intUDFlag = 0;
            for (short k = 0, loopTo1 = checked((short)(sprSchUD_Sheet1.NonEmptyRowCount - 1)); k <= loopTo1; k = checked((short)unchecked(k + 1)))
            {
                if (!(Conversion.Val(sprSchUD_Sheet1.Cells[k, 1].Value) == 0d) | !(Conversion.Val(sprSchUD_Sheet1.Cells[k, 3].Value) == 0d))
                {
                    intUDFlag = 1;
                }
            }

            if (intUDFlag == 0)
            {
                strMsg += "# Schedule UD: Unabsorbed Depreciation and Allowance under section 35(4)." + "\r\n\r\n";
            }

            // Each schedule check below adds its line only when the related grid has no non-empty
            // rows. Schedule lines end with a blank line, while the later Form 3CD lines end with
            // one line break.
            if (sprSch10AA_Sheet1.NonEmptyRowCount == 0)
            {
                strMsg += "# Schedule 10AA: Deduction under section 10A & 10AA." + "\r\n\r\n";
            }

            // FSI and TR are reported together, and only when both grids are empty.
            if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount == 0 & sprITR2SchdTR_Sheet1.NonEmptyRowCount == 0)
            {
                strMsg += "# Schedule FSI and TR: Details of Income from outside India and tax relief." + "\r\n\r\n";
            }

            if (sprPTI_Sheet1.NonEmptyRowCount == 0)
            {
                strMsg += "# Schedule PTI: Pass Through Income details from business trust or investment fund as per section 115UA, 115UB." + "\r\n\r\n";
            }

            // Foreign assets count as unfilled only when all ten FA grids are empty; one filled
            // grid suppresses the line.
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA2_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA3_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA4_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAB_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAC_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAD_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAE_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAF_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAG_Sheet1.NonEmptyRowCount == 0)
            {
                strMsg += "# Schedule FA: Details of foreign assets." + "\r\n\r\n";
            }

            if (sprGST_Sheet1.NonEmptyRowCount == 0)
            {
                strMsg += "# Schedule GST: GST Details." + "\r\n\r\n";
            }

            // Schedule FD counts as unfilled only when all four foreign-currency payment and
            // receipt amounts are zero.
            if (Conversion.Val(txtCapitalPayments.Text) == 0d & Conversion.Val(txtRevenuePayments.Text) == 0d & Conversion.Val(txtCapitalReceipts.Text) == 0d & Conversion.Val(txtRevenueReceipts.Text) == 0d)
            {
                strMsg += "# Schedule FD: Break-up of payments/receipts in Foreign currency." + "\r\n\r\n";
            }

            // This check reads the module-level table TPITRMod1.dtScheduleSH_AL rather than a grid
            // on this form.
            if (TPITRMod1.dtScheduleSH_AL.Rows.Count == 0)
            {
                strMsg += "# Schedule SH and AL: Shareholding of Unlisted company and Assets and Liabilities." + "\r\n\r\n";
            }

            // Each Form 3CD check below follows one pattern: fetch an audit amount, round it to a
            // whole number in v_TCSPaid, and add a line only when the matching Schedule OI cell is
            // lower. An OI figure above the audit amount raises nothing.
            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            v_TCSPaid = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));

            // Compares against Schedule OI cell [54, 4]; the message quotes that cell's displayed
            // text, not its numeric value.
            if (Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) < v_TCSPaid)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + v_TCSPaid + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
            }

            // This query is not summed, so the figure used is the single value returned for clause
            // 26Bb.
            TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
            v_TCSPaid = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));

            if (Conversion.Val(sprOI_Sheet1.Cells[89, 4].Value) < v_TCSPaid)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + v_TCSPaid + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[89, 4].Text + "\r\n";
            }

            TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            v_TCSPaid = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));

            // Here the test is against 30% of the audit amount. Example: payments of 100000 give
            // 30000, so an OI value of 25000 adds a line quoting 30000.
            if (Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) < v_TCSPaid * 0.3d)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21BiiA 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + v_TCSPaid * 0.3d + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
            }

            // ========= Total amount of disallowance under sec 37 ==========
            TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            // Total debited amounts from the audit report are checked against Schedule OI cell
            // [52, 4].
            v_TCSPaid = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));

            if (Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < v_TCSPaid)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + v_TCSPaid + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
            }

            // ================ Section 36(1)(va)contribution received by the assesse from any employee .
            TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            // Employee contributions are loaded row by row so that each row's payment date can be
            // compared with its due date.
            var dt_AuditForm3CD_295_Amt = Connect.GetTable(TPITRMod1.strsql);

            // The total is reset before the loop because v_TCSPaid still holds the previous
            // check's amount.
            v_TCSPaid = 0L;
            for (i = 0; i <= checked(dt_AuditForm3CD_295_Amt.Rows.Count - 1); i++)
            {
                // A row counts when it was paid after its due date. A row where either date does
                // not parse as a date is also added in full. A row paid on or before its due date
                // is skipped. The running total is rounded at each step.
                if (Information.IsDate(dt_AuditForm3CD_295_Amt.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dt_AuditForm3CD_295_Amt.Rows[i]["DueDateForPayment"].ToString()))
                {
                    if (DateTime.Compare(Conversions.ToDate(dt_AuditForm3CD_295_Amt.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dt_AuditForm3CD_295_Amt.Rows[i]["DueDateForPayment"].ToString())) > 0)
                        v_TCSPaid = (long)Math.Round(v_TCSPaid + Conversions.ToDouble(dt_AuditForm3CD_295_Amt.Rows[i]["SumReceived"].ToString()));
                }
                else
                {
                    v_TCSPaid = (long)Math.Round(v_TCSPaid + Conversions.ToDouble(dt_AuditForm3CD_295_Amt.Rows[i]["SumReceived"].ToString()));
                }
            }

            // The late-contribution total is compared with Schedule OI cell [28, 4].
            if (Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) < v_TCSPaid)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + v_TCSPaid + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
            }

            // The summed clause 21d(A) amounts are compared with Schedule OI cell [67, 4].
            TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            v_TCSPaid = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));

            if (Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) < v_TCSPaid)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + v_TCSPaid + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + "\r\n";
            }

            // The clause 21e figure is read from the single txt21e field of Form3CDMain and
            // compared with Schedule OI cell [68, 4].
            TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
            v_TCSPaid = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));

            if (Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) < v_TCSPaid)
            {
                strMsg = strMsg + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + v_TCSPaid + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
            }

            // The finished message replaces the label text on the computation-details form; it is
            // not appended to what the label held before.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsg;
        }
    }
}
