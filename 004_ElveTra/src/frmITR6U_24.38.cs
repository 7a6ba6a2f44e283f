/*
 * Fills a side-by-side comparison grid on the computation details form and then builds a message
 * listing unfilled schedules and audit-report mismatches. Column 2 of the report takes figures
 * from this form's text boxes and schedule grids. Column 1 takes figures from the first row of
 * dtTaxDetails and from database queries keyed on TPITRMod1.intAssesseeNo and TPITRMod1.strAY.
 * Rows whose two columns disagree are painted red. The message text is written to the details
 * form's lblOthMsg label at the end.
 */
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		private void ComputationDetails()
		{
			// The details form is shown and brought forward before its grid is filled, so the
			// values appear in it as each cell is assigned.
			My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtAssesseeName.Text);
			My.MyProject.Forms.frmComputationDetails.Show();
			My.MyProject.Forms.frmComputationDetails.BringToFront();
			// Val returns 0 for empty or non-numeric text, so a blank txtHPIncome falls back to
			// txtHousePropIncome for row 1.
			if (Conversion.Val(txtHPIncome.Text) == 0d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);

			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
			}
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
			if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0d)
			{
				// Row 3 uses the speculative text box when it is non-zero. Otherwise it picks a
				// schedule cell: if cells 107 and 113 are both negative, cell 113 is used; if 107
				// is negative and 113 positive, the set-off grid cell [4,4] is used. Every other
				// case, including 113 being exactly 0, goes to the else branch and uses cell 113.
				// For example, 107 = -500 and 113 = 200 gives the set-off value.
				if ((Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0d) & (Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0d))
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
				}
				else if ((Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0d) & (Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) > 0d))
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
				// The same non-zero-box-first rule applies to row 4, but only cell 107 of the
				// schedule decides the source. If it is negative, set-off grid cell [5,4] is used;
				// otherwise schedule cell [120,5] is used.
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
			// For rows 5 to 9, a zero text box falls back to the negated value in row 9 of the
			// capital-gain set-off grid, each row reading its own column. For example, a set-off
			// cell of 5000 is shown as -5000.
			if (Conversion.Val(txtSTCG15Per.Text) == 0d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
			}
			if (Conversion.Val(txtSTCG30Per.Text) == 0d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
			}
			if (Conversion.Val(txtSTGCAppRate.Text) == 0d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTGCAppRate.Text);
			}
			if (Conversion.Val(txtLTCG15Per.Text) == 0d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG15Per.Text);
			}
			if (Conversion.Val(txtLTCG20Per.Text) == 0d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
			}
			else
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
			}
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(this.txtIncSplRate.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
			// Row 16 of column 2 is the sum of two deduction boxes, so it is compared against a
			// single stored total in column 1.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text) + Conversion.Val(txtDeduction10A.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
			// The 140B amount is added to both the self-assessment row and the total-taxes row.
			// Both rows therefore include it, matching column 1, where it is also added to row 25.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
			// lngSumAmount is reused later as the running figure for each audit-report check.
			// lngTCS holds the TCS total, which is split out of the combined TDS/TCS field.
			long lngSumAmount = 0;
			long lngTCS = 0;
			// Column 1 is written only when dtTaxDetails has at least one row, and only row 0 is
			// read. With no rows, column 1 keeps whatever the grid already held, and the
			// comparisons below use those values.
			if (dtTaxDetails.Rows.Count > 0)
			{
				// IIf turns a DBNull field into 0 before Val, so missing database values show as 0
				// rather than failing the conversion.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SalIncome"]), 0, dtTaxDetails.Rows[0]["SalIncome"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["HPIncome"]), 0, dtTaxDetails.Rows[0]["HPIncome"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"])));
				// Row 10 holds other income plus clubbing income. The cell is first set from
				// OthIncome, then read back and increased by ClubbingIncome.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"])));
				// Rows 11 and 20 of column 1 come from the same text boxes as column 2, so inside
				// this branch those rows compare equal in the red-highlight loop.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(this.txtIncSplRate.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"])));
				// ToString on a DBNull field gives an empty string and Val of that is 0, so either
				// part may be missing without an error.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AgriIncome"]), 0, dtTaxDetails.Rows[0]["AgriIncome"])));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxAftRelief"]), 0, dtTaxDetails.Rows[0]["TaxAftRelief"])));
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
				// IIf evaluates both branches, so Getsqlvalue is called twice with the same query
				// here. A DBNull sum becomes 0.
				lngTCS = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
				// The stored TDSTCS figure combines both kinds, so TCS is subtracted to get TDS
				// alone. For example, TDSTCS 15000 and a TCS sum of 3000 give 12000 for TDS and
				// 3000 for TCS.
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TDSTCS"]), 0, dtTaxDetails.Rows[0]["TDSTCS"]))) - lngTCS;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTCS;
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["AdvTaxPaid"]), 0, dtTaxDetails.Rows[0]["AdvTaxPaid"])));
				// Row 25 accumulates three parts: rounded SAPaid, plus the rounded 140B(1)
				// payments from ITRUTaxDetails, plus TaxPaidBeforeSA.
				lngSumAmount = (long)System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SAPaid"]), 0, dtTaxDetails.Rows[0]["SAPaid"]))));
				TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
				lngSumAmount = (long)System.Math.Round(lngSumAmount + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
				// The IsDBNull test sees the string from ToString, never a DBNull, so the added
				// amount is always Val of that text. A null field therefore adds 0.
				lngSumAmount = Conversions.ToLong(Operators.AddObject(lngSumAmount, Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()), 0, Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()))));
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngSumAmount;
				TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
			}
			// When column 1 minus column 2 of row 27 is below 10, column 2 is overwritten with
			// column 1, so the pair then matches and is not highlighted. Negative differences also
			// qualify. For example, 1005 against 1000 (difference 5) sets column 2 to 1005, and
			// 100 against 500 (difference -400) sets it to 100.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value)) < 10d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value));
			}
			// Row 28 uses the same rule. Column 1 of row 28 is not written by this method, so the
			// comparison uses whatever that cell already holds.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value)) < 10d)
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value));
			}
			// The loop covers rows 0 through NonEmptyRowCount - 1. A count of 0 yields -1 and the
			// loop does not run. Rows are only ever set to red, so matching rows keep their
			// current colour.
			short intRow = 0;
			while (intRow <= unchecked((short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1)))
			{
				// Row 17 tolerates small differences: it turns red only when the columns differ by
				// more than 20 in either direction. For example, 50000 against 50015 stays
				// uncoloured, while 50000 against 50021 turns red.
				if (intRow == 17)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) > 20d)
					{
						My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = Color.Red;
					}
					else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value)) > 20d)
					{
						My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = Color.Red;
					}
				}
				else if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRow, 1].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRow, 2].Value)))
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = Color.Red;
				}
				checked { ++intRow; }
			}
			string strMsg = "";
			// A binary comparison against the empty string, so only a completely empty auditor
			// name adds the non-audited line.
			if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
			{
				strMsg = "This Return is Non-Audited." + '\r' + '\n';
			}
			// The exempt income total is always added, even when it is 0.
			strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + '\r' + '\n' + '\r' + '\n';
			strMsg += "List of Schedule not filled......" + '\r' + '\n' + '\r' + '\n';
			short intR;
			intR = 0;
			// intR becomes 1 if any non-empty row of the UD grid has a non-zero value in column 1
			// or column 3. The `|` operator evaluates both sides. Schedule UD is listed as
			// unfilled only when no such row exists.
			for (short R = 0; R <= unchecked((short)(sprSchUD_Sheet1.NonEmptyRowCount - 1)); R++)
			{
				if (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[R, 1].Value)) == 0d) | !(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[R, 3].Value)) == 0d))
				{
					intR = 1;
				}
			}
			if (intR == 0)
			{
				strMsg += "# Schedule UD: Unabsorbed Depreciation and Allowance under section 35(4)." + '\r' + '\n' + '\r' + '\n';
			}
			// Each of the following schedule lines is added when its grid or table has no
			// non-empty rows. FSI/TR needs both grids empty and FA needs all ten grids empty.
			if (sprSch10AA_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule 10AA: Deduction under section 10A & 10AA." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprBBS_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule BBS: Details of tax on distributed income of a domestic company on buy back of shares, not listed on stock exchange." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount == 0 & sprITR2SchdTR_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule FSI and TR: Details of Income from outside India and tax relief." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprPTI_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule PTI: Pass Through Income details from business trust or investment fund as per section 115UA, 115UB." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprSchITR2FAA_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA2_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA3_Sheet1.NonEmptyRowCount == 0 & sprSchITR2FA4_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAB_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAC_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAD_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAE_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAF_Sheet1.NonEmptyRowCount == 0 & sprITR2SchFAG_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule FA: Details of foreign assets." + '\r' + '\n' + '\r' + '\n';
			}
			if (sprGST_Sheet1.NonEmptyRowCount == 0)
			{
				strMsg += "# Schedule GST: GST Details." + '\r' + '\n' + '\r' + '\n';
			}
			// Schedule FD counts as unfilled only when all four foreign-currency boxes are zero.
			if (Conversion.Val(txtCapitalPayments.Text) == 0d & Conversion.Val(txtRevenuePayments.Text) == 0d & Conversion.Val(txtCapitalReceipts.Text) == 0d & Conversion.Val(txtRevenueReceipts.Text) == 0d)
			{
				strMsg += "# Schedule FD: Break-up of payments/receipts in Foreign currency." + '\r' + '\n' + '\r' + '\n';
			}
			// dtScheduleSH_AL is a table held by TPITRMod1, not by this form, so its rows must
			// already be loaded for this check to pass.
			if (TPITRMod1.dtScheduleSH_AL.Rows.Count == 0)
			{
				strMsg += "# Schedule SH and AL: Shareholding of Unlisted company and Assets and Liabilities." + '\r' + '\n' + '\r' + '\n';
			}
			// Each audit-report check follows the same pattern. It queries an amount for the
			// current assessee and year, rounds it to a whole number, and compares it with a
			// column 4 cell of the OI grid. A line is appended only when the OI figure is the
			// smaller one; a larger OI figure is not reported.
			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";

			lngSumAmount = (long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())); // AuditReport
			if (Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) < lngSumAmount)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + lngSumAmount.ToString() + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";

			lngSumAmount = (long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())); // AuditReport
			if (Conversion.Val(sprOI_Sheet1.Cells[89, 4].Value) < lngSumAmount)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + lngSumAmount.ToString() + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[89, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";

			lngSumAmount = (long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())); // AuditReport
			// This check compares the OI cell against 30% of the queried total. For example,
			// payments of 100000 give a threshold of 30000, and an OI value of 25000 adds the
			// line. The message shows the 30% figure, not the raw total.
			if (Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) < lngSumAmount * 0.3d)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21BiiA 'Inconsistency in Amount disallowable under section 40(a)(ia)on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + (lngSumAmount * 0.3d).ToString() + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";

			lngSumAmount = (long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())); // AuditReport
			if (Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < lngSumAmount)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + lngSumAmount.ToString() + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + '\r' + '\n';
			}
			// The employee-contribution check adds SumReceived for each row paid after its due
			// date. It also adds rows where either date does not parse as a date. Rows paid on or
			// before the due date are skipped.
			TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";

			DataTable dt; // AuditReport
			dt = Connect.GetTable(TPITRMod1.strsql);
			// The total is reset because lngSumAmount still holds the previous check's result.
			lngSumAmount = 0;
			int loopTo1 = dt.Rows.Count - 1;
			i = 0;
			while (i <= loopTo1)
			{
				// The `&` operator evaluates both IsDate tests. If either fails, the else branch
				// counts the row as late.
				if (Information.IsDate(dt.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dt.Rows[i]["DueDateForPayment"].ToString()))
				{
					if (DateTime.Compare(Conversions.ToDate(dt.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dt.Rows[i]["DueDateForPayment"].ToString())) > 0)
					{
						// Each addition is rounded, so the total stays a whole number. For
						// example, 1200.4 and 800.4 add up to 1200 and then 2001.
						lngSumAmount = (long)System.Math.Round(lngSumAmount + Conversions.ToDouble(dt.Rows[i]["SumReceived"].ToString()));
					}
				}
				else
				{
					lngSumAmount = (long)System.Math.Round(lngSumAmount + Conversions.ToDouble(dt.Rows[i]["SumReceived"].ToString()));
				}
				checked { ++i; }
			}
			if (Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) < lngSumAmount)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + lngSumAmount.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + '\r' + '\n';
			}
			TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";

			lngSumAmount = (long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())); // AuditReport
			if (Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) < lngSumAmount)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + lngSumAmount.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + '\r' + '\n';
			}
			// This check reads the single txt21e value from Form3CDMain rather than a sum over
			// detail rows.
			TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";

			lngSumAmount = (long)System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())); // AuditReport
			if (Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) < lngSumAmount)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21e Amount Rs. " + lngSumAmount.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + '\r' + '\n';
			}
			// The whole message, including the audit-report lines, replaces any earlier text in
			// the label.
			My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsg;
		}
	}
}
