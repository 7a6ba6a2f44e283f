/*
 * Fills a comparison report on the shared computation-details form and shows it. Column 2 of its
 * sheet takes values from this form's text boxes. When a box reads zero, a figure from the set-off
 * or schedule spreads is used instead. Column 1 takes the figures saved in the first row of
 * dtTaxDetails, plus a few database sums. Rows where the two columns disagree are painted red.
 * Notes from the regime and auditor boxes, the 80P schedule, a validation helper and checks of
 * saved Form 3CD amounts against Schedule OI cells are then shown in lblOthMsg.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Takes no arguments and returns nothing; it only writes to the default
		/// frmComputationDetails instance, so each call overwrites the cells and message of that
		/// one form.
		/// </summary>
		private void ComputationDetails()
		{
			// Show and BringToFront run before any cell is written, so every value below is filled
			// in on a form that is already on screen.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtOrgName.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
			ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();

			// Conversion.Val reads leading numeric text and gives 0 for empty or non-numeric text,
			// so a blank box and a box holding 0 both take the fallback. For example, txtHPIncome
			// blank and txtHPTotal 1500 put 1500 in row 1, column 2.
			if (Conversion.Val(txtHPIncome.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPTotal.Text);
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
			}

			// When the business box reads zero, row 2 gets cell [8,3] of the set-off sheet with
			// its sign flipped, so 500 there shows as -500.
			if (Conversion.Val(txtPGFromBusiness.Text) == 0) {
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)) != 0) {
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[8, 3].Value)) * -1;
				} else {
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[8, 3].Value)) * -1;
				}
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
			}

			// Row 3 fallback when its own box is zero. If the business box is zero or positive,
			// set-off cell [4,4] is used only when both set-off [3,3] and schedule [116,5] are
			// above zero; otherwise [116,5] is used. If the business box is negative, a negative
			// schedule [80,5] picks [116,5] and anything else picks [4,4]. For example, with [3,3]
			// at 100 and [116,5] at 0, the zero from [116,5] is written.
			if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0) {
				if (Conversion.Val(txtPGFromBusiness.Text) >= 0) {
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)) > 0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) > 0) {
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
					} else {
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value));
					}
				} else if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[80, 5].Value)) < 0) {
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value));
				} else {
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
				}

			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
			}


			// Row 4 falls back to schedule cell [123,5] as it stands, without the sign change the
			// capital gains rows use.
			if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
			}

			// Rows 5, 29, 6, 7, 8, 30 and 9 share one pattern. They take the box value when it is
			// non-zero, otherwise the negated value from row 11 of the losses set-off sheet, in
			// columns 3, 4, 5, 6, 8, 9 and 10 respectively. For example, 2000 in [11,3] with
			// txtSTCG15Per blank puts -2000 in row 5.
			if (Conversion.Val(txtSTCG15Per.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
			}

			if (Conversion.Val(txtSTCG20Per.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
			}

			if (Conversion.Val(txtSTCG30Per.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
			}


			if (Conversion.Val(txtSTCGAppRate.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
			}

			if (Conversion.Val(txtLTCG10Per.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
			}

			if (Conversion.Val(txtLTCG125Per.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
			}

			if ((Conversion.Val(txtLTCG20Per.Text) == 0)) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = (-Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value)));
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
			}


			// Row 10 uses txtOtherIncome when it is non-zero, otherwise txtIncomeFrmOthSrc
			// unchanged.
			if (Conversion.Val(txtOtherIncome.Text) == 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
			} else {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
			}

			// Rows 11 to 27 of column 2 copy boxes directly, with no fallback, and rows 19 and 28
			// are not written. Row 16 adds the two deduction boxes. Rows 25 and 26 each add
			// txtITRUTax140B to their own box, so that amount appears in both rows.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text) + Conversion.Val(txtDeduction10A.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);

			// SATax is reused as scratch: first for the tax-paid total of row 25, then for each
			// audit amount checked further down.
			long SATax = 0L;
			string strMsgStr = default;
			clsITRValidation objITRValidation;
			string strMsg;
			DataTable dt;
			long SumAmt = 0;

			// Column 1 is filled only when dtTaxDetails has at least one row, and only row 0 is
			// read. With no rows, column 1 keeps whatever it held before, and that value still
			// takes part in the row 27 adjustment and the colouring below.
			if (dtTaxDetails.Rows.Count > 0) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
				// Reads row 10 back after writing OthIncome into it, so ClubbingIncome is added on
				// top; swapping these two statements would drop OthIncome.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
				// Row 11 sums CasualIncome and TaxableDividend, and row 17 sums IncomeAfterSetOff
				// and LTCGAfterSetOff. Each row sets one total against a single box in column 2.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
				// Row 20 column 1 comes from the same box as column 2, so whenever this block runs
				// both cells hold the same number and row 20 is never painted.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());

				// Sums the TCS claims for the current assessee and year. Interaction.IIf evaluates
				// both arguments, so Getsqlvalue runs the query twice, and a DBNull sum (no
				// matching rows) becomes 0. Row 22 gets TDSTCS minus that sum and row 23 the sum
				// itself: TDSTCS 10000 with TCS 1500 gives 8500 and 1500.
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
				SumAmt = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql, null)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - SumAmt;
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = SumAmt;
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
				// Row 25 totals SAPaid (0 when DBNull), the 140B(1) payments from ITRUTaxDetails
				// and TaxPaidBeforeSA, rounding after each addition. For example, 2000 + 500 + 300
				// puts 2800 in row 25.
				SATax = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"]))));
				TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
				// A DBNull sum turns into an empty string through ToString, which Val reads as 0.
				SATax = (long)Math.Round(SATax + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
				SATax = (long)Math.Round(SATax + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())))));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = SATax;
				// Row 27 column 1 is the Taxdue of the ITRU record for this assessee and year,
				// read the same way, so a missing value shows as 0.
				TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
			}

			// When the saved tax due minus the entered one is below 10, column 2 is overwritten
			// with the saved value, so row 27 then matches and is not painted. This also happens
			// whenever the entered value is the larger one. For example, saved 1005 and entered
			// 1000 copies 1005, and saved 1000 and entered 5000 copies 1000. Saved 1020 and
			// entered 1000 keeps 1000, and the row turns red.
			if ((Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < Convert.ToDouble(10))) {
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
			}

			short row;
			// Walks rows 0 to NonEmptyRowCount - 1 and paints a row red when its two columns
			// differ after Val. Rows are only ever painted, never reset, in this loop.
			for (row = 0; row <= (short)(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1); row++) {
				// Row 17 alone allows a gap of up to 20 either way. For example, 1000 against 1015
				// is left alone, while 1000 against 1021 turns red.
				if (row == 17) {
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > Convert.ToDouble(20)) {
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = System.Drawing.Color.Red;
					} else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > Convert.ToDouble(20)) {
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = System.Drawing.Color.Red;
					}
				} else if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[row, 2].Value))) {
					ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[row].BackColor = System.Drawing.Color.Red;
				}
			}

			// strMsgStr starts null; C# string concatenation treats null as empty, so the first
			// appended note starts the text cleanly.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0) {
				strMsgStr = strMsgStr + "Assessee Opted New Tax Regime Calculation.\r\n";
			}

			// A blank auditor name adds the non-audited note; the comparison is case-sensitive and
			// does not trim spaces.
			if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0) {
				strMsgStr = strMsgStr + "This Return is Non-Audited.\r\n";
			}

			// i is not declared in this method, so the loop uses a counter that belongs to the
			// class. Each 80P row whose column 0 equals Sec80P2d and whose column 2 exceeds term
			// deposit plus dividends gets a note with its 1-based number. For example, boxes 3000
			// and 2000 against a row amount of 6000 flags that row.
			for (i = 0; i <= (spr80P_Sheet1.NonEmptyRowCount - 1); i++) {
				if (Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtDividendsIncome.Text) < Conversion.Val(RuntimeHelpers.GetObjectValue(spr80P_Sheet1.Cells[i, 2].Value)) & Operators.ConditionalCompareObjectEqual(spr80P_Sheet1.Cells[i, 0].Value, "Sec80P2d", false)) {
					strMsgStr = strMsgStr + "Schedule 80P : 80P in Row No. " + (i + 1) + " amount should not be more than sum of Sl.No. (1a+ 1bii) of Schedule OS.\r\n";
				}
			}

			// The sheet goes through a local variable because it is passed by ref. Assigning the
			// local back afterwards means any sheet the helper hands back replaces
			// sprBfCfLosses_Sheet1; its returned text is appended to the notes.
			objITRValidation = new clsITRValidation();

			FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
			strMsgStr = strMsgStr + objITRValidation.OldITRAfterDateFile("5", ref sheetBfCfLosses, 11);
			sprBfCfLosses_Sheet1 = sheetBfCfLosses;

			// strMsg gathers the audit mismatches. Each check loads one saved amount for the
			// current assessee and year into SATax and compares it with a Schedule OI cell in
			// column 4. A line starting with "#." is added only when the OI cell is smaller, so an
			// OI figure above the audit amount is never reported.
			strMsg = "";

			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			// Getsqlvalue's result is read with Val after ToString and rounded to a whole number,
			// so an empty sum counts as 0 and no line is added.
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + SATax + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
			}

			TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[94, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + SATax + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[92, 4].Text + "\r\n";
			}

			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			// This check compares against 30 percent of the payments rather than the full sum. For
			// example, payments of 100000 give a threshold of 30000, so an OI amount of 25000 is
			// reported along with 30000.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, 4].Value)) < SATax * 0.3) {
				strMsg = strMsg + "#. Audit Report Form 3CD 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + SATax * 0.3 + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
			}


			TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + SATax + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
			}

			TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			SATax = 0L;
			for (i = 0; i <= (dt.Rows.Count - 1); i++) {
				if ((Information.IsDate(dt.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dt.Rows[i]["DueDateForPayment"].ToString()))) {
					if ((DateTime.Compare(Conversions.ToDate(dt.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dt.Rows[i]["DueDateForPayment"].ToString())) > 0)) {
						SATax = (long)Math.Round(SATax + Conversions.ToDouble(dt.Rows[i]["SumReceived"].ToString()));
					}
				} else {
					SATax = (long)Math.Round(SATax + Conversions.ToDouble(dt.Rows[i]["SumReceived"].ToString()));
				}
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + SATax + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
			}

			TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[67, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + SATax + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + "\r\n";
			}

			TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + SATax + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
			}

			TPITRMod1.strsql = "Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
			SATax = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, 4].Value)) < SATax) {
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21C (Amount Inadmissible) Amount Rs. " + SATax + " and Schedule OI Sr.No 8(h) Rs. " + sprOI_Sheet1.Cells[61, 4].Text + "\r\n";
			}

			// The heading is added only when at least one audit line was collected, so a form with
			// no mismatches shows just the earlier notes.
			if (Operators.CompareString(strMsg, "", false) != 0) {
				strMsgStr = strMsgStr + "Audit Report Form 3CD Details.....\r\n";
				strMsgStr = strMsgStr + strMsg;
			}

			// The combined notes, in the order they were collected, become the text of the label
			// on the report form.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsgStr;
		}
	}
}
