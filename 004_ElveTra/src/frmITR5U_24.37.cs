/*
 * Fills the comparison sheet of the shared computation-details form with two columns of figures
 * and a block of advisory messages for the return being edited. Column 2 comes from this form's
 * text boxes, falling back to schedule spread cells when a box reads zero. Column 1 comes from the
 * first row of dtTaxDetails plus sums queried through Connect.Getsqlvalue for the assessee and
 * year held in TPITRMod1. The two columns are then pulled together where tax due or refund differ
 * by less than ten, and rows that still disagree are painted red. Finally, notes on tax regime,
 * audit status, Schedule 80P, brought-forward losses and Form 3CD clauses are joined and shown in
 * lblOthMsg.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5U_24 : Form
{
	/// <summary>
	/// Reports only through the other form's grid and label and returns nothing; the colouring step
	/// only ever sets rows red, never back to another colour.
	/// </summary>
	private void ComputationDetails()
	{
		// The form is shown and brought forward before any cell is written, so the grid fills
		// while already visible.
		My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtOrgName.Text);
		My.MyProject.Forms.frmComputationDetails.Show();
		My.MyProject.Forms.frmComputationDetails.BringToFront();
		// Conversion.Val returns 0 for an empty or non-numeric box, so a blank house-property
		// income falls back to the house-property total.
		if (Conversion.Val(txtHPIncome.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPTotal.Text);
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
		}
		// When the business profit box reads zero, row 2 takes set-off cell (8,3) with its sign
		// flipped, e.g. 45000 there appears as -45000.
		if (Conversion.Val(txtPGFromBusiness.Text) == 0.0)
		{
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)) != 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[8, 3].Value)) * -1.0;
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[8, 3].Value)) * -1.0;
			}
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
		}
		// Speculative profit fallback: with business profit zero or positive, cell (4,4) of the
		// set-off sheet is used only if set-off (3,3) and Schedule BP (116,5) are both positive,
		// otherwise Schedule BP (116,5); e.g. 10000 and 8000 select (4,4), while 10000 and 0 put 0
		// from (116,5).
		if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0.0)
		{
			if (Conversion.Val(txtPGFromBusiness.Text) >= 0.0)
			{
				// The single & evaluates both comparisons; it does not stop at the first false
				// one.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)) > 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) > 0.0)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
				}
				else
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value));
				}
			}
			else if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[80, 5].Value)) < 0.0)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value));
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value));
			}
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
		}
		// Specified business profit falls back to Schedule BP cell (123,5) when its box reads
		// zero.
		if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value));
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
		}
		// Rows 5 to 9 are the capital gains heads; each falls back to row 9 of the capital gains
		// set-off sheet, columns 3, 4, 5, 7 and 8 in turn, negated by subtracting from zero, e.g.
		// 12000 becomes -12000.
		if (Conversion.Val(txtSTCG15Per.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 0.0 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value));
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
		}
		if (Conversion.Val(txtSTCG30Per.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 0.0 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value));
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
		}
		if (Conversion.Val(txtSTGCAppRate.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 0.0 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTGCAppRate.Text);
		}
		if (Conversion.Val(txtLTCG15Per.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = 0.0 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value));
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG15Per.Text);
		}
		if (Conversion.Val(txtLTCG20Per.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 0.0 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
		}
		// Other income falls back to the income-from-other-sources box when its own box reads
		// zero.
		if (Conversion.Val(txtOtherIncome.Text) == 0.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
		}
		// From here column 2 copies boxes directly with no fallback; row 19 is not written by this
		// method.
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
		// Row 16 adds two deduction boxes, e.g. Chapter VIA 150000 plus 10A 20000 gives 170000.
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text) + Conversion.Val(txtDeduction10A.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
		// The 140B tax box is added into both the self-assessment row and the total taxes row,
		// e.g. 3000 plus 2000 shows 5000 in row 25.
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
		// num is reused below for several unrelated sums; text collects messages and starts null,
		// which string concatenation treats as empty.
		long num = 0L;
		string text = default(string);
		// Column 1 is filled only when dtTaxDetails has a row, and only its first row is read;
		// with no row column 1 keeps whatever the grid already held.
		if (dtTaxDetails.Rows.Count > 0)
		{
			// DBNull.ToString() gives an empty string, so a null column reaches Val as "" and
			// shows 0.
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
			// Row 10 reads back the value just written and adds clubbing income, e.g. 30000 plus
			// 5000 gives 35000.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
			// Row 11 of column 1 combines casual income and taxable dividend into one figure.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
			// Row 17 of column 1 is income after set-off plus long-term gains after set-off.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
			// Row 20 takes the same box in both columns, so that row always compares equal.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
			// Sums the TCS part of the TDS details for this assessee and year; the values are
			// placed directly into the SQL text.
			TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
			// A null sum, as when no TCS rows match, becomes 0; otherwise the figure is converted
			// to a whole long.
			long num2 = Conversions.ToLong(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))));
			// The stored figure covers TDS and TCS together, so TCS is taken out for the TDS row,
			// e.g. 12000 less 2000 puts 10000 in row 22 and 2000 in row 23.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - num2;
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = num2;
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
			// Self-assessment paid, 0 when null, rounded to a long; the checked cast throws
			// OverflowException if the value exceeds the long range.
			num = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"])), 0, RuntimeHelpers.GetObjectValue(dtTaxDetails.Rows[0]["SAPaid"]))))));
			// Payments recorded under type 140B(1) in ITRUTaxDetails are added to the
			// self-assessment figure.
			TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
			num = checked((long)Math.Round(num + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
			// Tax paid before self-assessment is added last, e.g. 4000 plus 2000 from 140B(1) plus
			// 1000 gives 7000 in row 25.
			num = Conversions.ToLong(Operators.AddObject(num, RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())))));
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = num;
			// Tax due is read from the ITRU table; the result goes through ToString and Val, so a
			// null result shows 0.
			TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + TPITRMod1.strAY + "'";
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
		}
		// When column 1 minus column 2 is under 10, column 2 is overwritten with column 1; since a
		// negative difference also passes, 5000 against 5007 or against 6000 both set column 2 to
		// 5000, while 5000 against 4985 keeps 4985.
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
		}
		// Refund is pulled together in whichever direction the gap under 10 lies, e.g. 1205
		// against 1200 sets column 2 to 1205, and 1200 against 1205 sets column 1 to 1205.
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) & Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
		}
		else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) & Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) < 10.0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value));
		}
		// Inside this block every integer conversion and cast throws OverflowException instead of
		// wrapping.
		checked
		{
			// Only rows up to the last non-empty row are checked; the count is cast to short,
			// which throws above 32767 in this checked block.
			int num3 = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
			int num4 = 0;
			while (num4 <= num3)
			{
				// Row 17 alone tolerates a gap of up to 20 either way, e.g. 500000 against 500015
				// stays uncoloured while 500025 turns red.
				if (num4 == 17)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20.0)
					{
						My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[num4].BackColor = Color.Red;
					}
					else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20.0)
					{
						My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[num4].BackColor = Color.Red;
					}
				}
				else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[num4, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[num4, 2].Value)))
				{
					// Every other row turns red on any difference at all, even 1.
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[num4].BackColor = Color.Red;
				}
				num4 = (short)(num4 + 1);
			}
			// The comparison is exact and case-sensitive, so only the text "Yes" adds the new
			// regime note.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", TextCompare: false) == 0)
			{
				text = text + "Assessee Opted New Tax Regime Calculation.\r\n";
			}
			// An empty auditor name marks the return as non-audited in the message block.
			if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", TextCompare: false) == 0)
			{
				text = text + "This Return is Non-Audited.\r\n";
			}
			// The loop counter i is a field of the form, not a local, and is reused by the later
			// loop.
			int num5 = spr80P_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= num5; i = i + 1)
			{
				// For rows tagged Sec80P2d, a claim above term deposit interest plus dividends
				// raises a note, e.g. 40000 plus 10000 against 60000; the row shown is i + 1, so
				// index 2 is reported as Row No. 3.
				if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(spr80P_Sheet1.Cells[i, 0].Value, "Sec80P2d", TextCompare: false), Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtDividendsIncome.Text) < Conversion.Val(RuntimeHelpers.GetObjectValue(spr80P_Sheet1.Cells[i, 2].Value)))))
				{
					text = text + "Schedule 80P : 80P in Row No. " + (i + 1).ToString() + " amount should not be more than sum of Sl.No. (1a+ 1bii) of Schedule OS.\r\n";
				}
			}
			// The sheet is passed by reference through a local and written back afterwards, so any
			// sheet the call assigns replaces the field.
			clsITRValidation clsITRValidation = new clsITRValidation();
			SheetView sheetView = sprBfCfLosses_Sheet1;
			text += clsITRValidation.OldITRAfterDateFile("5", ref sheetView, 11);
			sprBfCfLosses_Sheet1 = sheetView;
			// text2 gathers the Form 3CD mismatch lines; each check compares a database figure
			// with column 4 of Schedule OI and adds a line only when the schedule is smaller, so
			// equal or larger schedule amounts pass silently.
			string text2 = "";
			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			// Math.Round rounds halves to even, e.g. 2.5 gives 2 and 3.5 gives 4, before the cast
			// to long.
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[54, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + num.ToString() + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
			}
			TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[94, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + num.ToString() + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[94, 4].Text + "\r\n";
			}
			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			// This clause is checked against 30 percent of the payments, e.g. 100000 in payments
			// sets a floor of 30000, so a schedule figure of 25000 is reported.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[55, 4].Value)) < num * 0.3)
			{
				// The printed amount is the unrounded product, so a sum of 12345 appears as
				// 3703.5.
				text2 = text2 + "#. Audit Report Form 3CD 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + (num * 0.3).ToString() + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
			}
			TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + num.ToString() + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
			}
			// Employee contributions are read row by row instead of summed in SQL, because only
			// late or undated ones count.
			TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			// num is reset because it still holds the previous clause's sum.
			num = 0L;
			int num6 = table.Rows.Count - 1;
			for (i = 0; i <= num6; i = i + 1)
			{
				// A row counts when it was paid after its due date, or when either date does not
				// parse; e.g. 5000 paid late plus 3000 with a blank date gives 8000, while on-time
				// rows add nothing.
				if (Information.IsDate(table.Rows[i]["ActualDateOfPayment"].ToString()) && Information.IsDate(table.Rows[i]["DueDateForPayment"].ToString()))
				{
					if (DateTime.Compare(Conversions.ToDate(table.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(table.Rows[i]["DueDateForPayment"].ToString())) > 0)
					{
						num = (long)Math.Round(num + Conversions.ToDouble(table.Rows[i]["SumReceived"].ToString()));
					}
				}
				else
				{
					num = (long)Math.Round(num + Conversions.ToDouble(table.Rows[i]["SumReceived"].ToString()));
				}
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[28, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + num.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
			}
			TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[67, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + num.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + "\r\n";
			}
			// Clause 21e is a single stored value rather than a sum over detail rows.
			TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + num.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
			}
			TPITRMod1.strsql = "Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY ='" + TPITRMod1.strAY + "'";
			num = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, 4].Value)) < num)
			{
				text2 = text2 + "#. Audit Report Form 3CD Clause 21C (Amount Inadmissible) Amount Rs. " + num.ToString() + " and Schedule OI Sr.No 8(h) Rs. " + sprOI_Sheet1.Cells[61, 4].Text + "\r\n";
			}
			// The heading is added only when at least one Form 3CD line was produced; every line
			// already ends with a line break.
			if (Operators.CompareString(text2, "", TextCompare: false) != 0)
			{
				text = text + "Audit Report Form 3CD Details.....\r\n";
				text += text2;
			}
			// The whole message block replaces the label's previous text.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = text;
		}
	}
}
