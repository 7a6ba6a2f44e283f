/*
 * Builds a side-by-side comparison on the computation-details form. Column 2 of its report sheet
 * gets the current return's figures, taken from this form's text boxes or, when a box reads zero,
 * from cells of the schedule sheets. Column 1 gets prior figures from the first row of
 * dtTaxDetails, plus a TCS total queried from TDSDetails. Once both columns are filled,
 * tax-payable and refund cells that differ by less than 10 are aligned, and rows whose columns
 * disagree are painted red. A message is then built from the regime choice, audit status, a
 * Schedule 80P check, clsITRValidation and several Form 3CD database amounts compared with
 * Schedule OI cells. The method reads TPITRMod1.intAssesseeNo and strAY, overwrites
 * TPITRMod1.strsql, and shares the loop field i with the rest of the class.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using ElveTra;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5_26
	{
	private void ComputationDetails()
	{
		// The details form is shown and raised before its cells are written, so the values appear
		// on a form that is already visible above this one.
		My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtOrgName.Text);
		My.MyProject.Forms.frmComputationDetails.Show();
		My.MyProject.Forms.frmComputationDetails.BringToFront();
		// Conversion.Val returns 0 for blank or non-numeric text, so an empty box and a box
		// holding 0 both fall back to txtHPTotal for row 1. The same zero-means-fallback rule
		// drives every paired text box below.
		if (Conversion.Val(txtHPIncome.Text) == 0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPTotal.Text);
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
		}



		// When the business-profit box is zero, the figure comes from row 8, column 3 of the
		// business set-off sheet with its sign flipped. For example, 5000 there is reported as
		// -5000.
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
		// The speculative-business figure comes from the text box if it is nonzero. Otherwise,
		// with business profit at or above zero, set-off cell [4,4] is used only when both set-off
		// [3,3] and SchBP [116,5] are positive, and SchBP [116,5] is used in every other case.
		// With a negative business profit, a negative SchBP [80,5] selects SchBP [116,5], and any
		// other value selects set-off [4,4].
		if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0)
		{
			if (Conversion.Val(txtPGFromBusiness.Text) >= 0)
			{
				// The single & evaluates both comparisons before combining them; the result is the
				// same as && because both sides only read cells.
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
		// Specified-business profit falls back to SchBP row 123, column 5 when its box is zero.
		if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
		}

		// Each capital-gains box falls back to the negated value in row 8 of the capital-gains
		// set-off sheet, one column per rate. For example, 1200 there becomes -1200. The report
		// rows are not in rate order: 20% goes to row 29, 30% to row 6, the applicable rate to row
		// 7 and 12.5% to row 30.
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
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value);
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
		}
		// Other income uses txtIncomeFrmOthSrc only when txtOtherIncome reads zero.
		if (Conversion.Val(txtOtherIncome.Text) == 0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
		}
		else
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
		}
		// The remaining rows are copied straight from their boxes without fallback. Row 16 is the
		// sum of the Chapter VI-A and 10A deductions, and column 2 of rows 0, 5, 8, 9 and 19 is
		// not written here.
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
		My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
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


		// Old ITR Figures 
		long lngSAPaid = 0;
		string strMessage = default;
		clsITRValidation objValidation;
		// Prior figures are filled only when dtTaxDetails has at least one row, and only its first
		// row is read. With an empty table, column 1 is left unwritten, so the tax rows are
		// compared against whatever those cells already hold.
		if (dtTaxDetails.Rows.Count > 0)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());

			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
			// Row 10 is read back from the sheet and ClubbingIncome is added, so prior other
			// income is OthIncome plus ClubbingIncome.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
			// Row 20 takes the current text box rather than a table column, so both columns of
			// that row carry the same value.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
			TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
			// A SUM over no matching rows comes back as DBNull, which is mapped to 0. The query is
			// executed twice, once for the null test and once for the value.
			long lngTCS = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(Connect.Getsqlvalue(TPITRMod1.strsql)), 0, Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))));
			// The table stores TDS and TCS combined, so the queried TCS is subtracted to leave TDS
			// alone. For example, TDSTCS 10000 with TCS 1500 gives row 22 = 8500 and row 23 =
			// 1500.
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lngTCS;
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTCS;
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
			// Self-assessment paid is SAPaid plus TaxPaidBeforeSA, each rounded to a whole number.
			// The checked casts throw OverflowException if the total exceeds the long range.
			lngSAPaid = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
			lngSAPaid = checked((long)Math.Round(lngSAPaid + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngSAPaid;
			// TaxOrRefund is signed: a positive value is placed in payable row 27 and a negative
			// one in refund row 28 as a positive amount. For example, -2500 gives 0 and 2500; zero
			// puts 0 in both.
			double lngTax = Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString());
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Interaction.IIf(lngTax >= 0, lngTax, 0);
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Interaction.IIf(lngTax <= 0, -lngTax, 0);

		}
		// The test is signed, not absolute. Prior 5000 with current 5006 gives -6, so current
		// becomes 5000; a current figure above the prior one always gives a negative difference
		// and is replaced as well. Aligning runs before the colouring loop, so aligned rows are
		// not painted red.
		if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
		}
		// For refunds, the two branches together make an absolute test: whichever column is
		// smaller by less than 10 is raised to match the other. For example, 300 against 295 sets
		// both to 300, and equal values change nothing.
		if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) > Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) & Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
		}
		else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) > Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) & Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) < 10)
		{
			My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value);
		}
		// Only rows up to NonEmptyRowCount are checked. Rows are only ever set to red here and
		// never reset, so colour from an earlier call on the same form instance stays.
		for (int intRow = 0; intRow <= My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1; intRow++)
		{
			// Row 17 tolerates a gap of up to 20 in either direction. For example, 100020 against
			// 100000 stays uncoloured, while 100021 turns red.
			if (intRow == 17)
			{
				if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = Color.Red;
				}
				else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20)
				{
					My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = Color.Red;
				}
			}
			else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRow, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[intRow, 2].Value))
			{
				My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[intRow].BackColor = Color.Red;
			}
		}
		// The comparison is ordinal and case-sensitive, so only the exact text "Yes" adds the
		// new-regime line.
		if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
		{
			strMessage = strMessage + "Assessee Opted New Tax Regime Calculation.\r\n";
		}
		// An empty auditor name alone marks the return as non-audited.
		if (Operators.CompareString(txtAuditorNameProprietorshipFirm.Text, "", false) == 0)
		{
			strMessage = strMessage + "This Return is Non-Audited.\r\n";
		}
		// i is the class-level field, not a local, so its value after this loop is visible to
		// other members until the next loop below resets it.
		for (i = 0; i <= spr80P_Sheet1.NonEmptyRowCount - 1; i++)
		{
			// A row is flagged only when its column 0 holds exactly "Sec80P2d" and its column 2
			// amount exceeds the OS term-deposit plus dividend boxes. The message numbers rows
			// from 1.
			if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(spr80P_Sheet1.Cells[i, 0].Value, "Sec80P2d", false), Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtDividendsIncome.Text) < Conversion.Val(spr80P_Sheet1.Cells[i, 2].Value))))
			{
				strMessage = strMessage + "Schedule 80P : 80P in Row No. " + (i + 1) + " amount should not be more than sum of Sl.No. (1a+ 1bii) of Schedule OS.\r\n";
			}
		}

		objValidation = new clsITRValidation();
		// Copying the sheet to a local lets it be passed by ref, and the assignment after the call
		// stores back any sheet the validation returns in its place.
		FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
		strMessage = strMessage + objValidation.OldITRAfterDateFile("5", ref sheetBfCfLosses, 11);
		sprBfCfLosses_Sheet1 = sheetBfCfLosses;

		// Audit mismatches are gathered separately so the heading line is added only when at least
		// one check fires.
		string strAuditDetails = "";
		// Form 3CD
		// cl. 21b : 40(a)(ia)
		TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		// When no rows match, DBNull converts to an empty string and Val turns it into 0, so the
		// check cannot fire. Each 3CD check flags only when the Schedule OI cell is strictly below
		// the database amount.
		double lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD Clause 21B(iA) Amount of payment Rs. " + lngCalAmount + " and Schedule OI 8(a) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
		}
		// cl. 26B(b)
		TPITRMod1.strsql = "Select Amount From Form3CDSection43B Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "' And Clause ='26Bb'";
		lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[94, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD Clause 26B(b) Amount of payment Rs. " + lngCalAmount + " and Schedule OI 11(h) Rs. " + sprOI_Sheet1.Cells[92, 4].Text + "\r\n";
		}
		// cl 21BB a and b 40a ii a,(i-a Tax not dedyucted)
		TPITRMod1.strsql = "Select sum(AmountOfPayment) From Form3CD40aiiDetailsTaxNotDeducted Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		// This clause is compared against 30% of the summed payments. For example, 100000 in the
		// table requires at least 30000 in OI row 55.
		lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) < lngCalAmount * 0.30)
		{
			strAuditDetails += "#. Audit Report Form 3CD 'Inconsistency in Amount disallowable under section 40(a)(ia)" + "on account of non-compliance with the provisions of Chapter XVII(-B) Clause 21bii(A) Amount of payment Rs. " + lngCalAmount * 0.30 + " and Schedule OI 8A(b) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
		}
		// cl. 21A (40(a)ia,i,ii,g,b(i a,(i-a Tac deducted))
		TPITRMod1.strsql = "Select sum(Amount) From Form3CDAmountDebited Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD 'Total amount of disallowance under sec 37' in Clause 21 (a) Amount Rs. " + lngCalAmount + " and Schedule OI Sr.No 7 Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
		}
		// cl. 20(b) 
		TPITRMod1.strsql = "Select ActualDateOfPayment,DueDateForPayment,SumReceived From Form3CDEmployeeContributionReceived Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		// Late employee contributions are summed row by row from the returned table.
		DataTable dtForm3CD = Connect.GetTable(TPITRMod1.strsql);
		lngCalAmount = 0;
		for (i = 0; i <= dtForm3CD.Rows.Count - 1; i++)
		{
			// A row whose two dates both parse is counted only when the actual payment falls after
			// the due date; payment on or before the due date is skipped. For example, due on the
			// 15th and paid on the 20th with 4000 received adds 4000.
			if (Information.IsDate(dtForm3CD.Rows[i]["ActualDateOfPayment"].ToString()) & Information.IsDate(dtForm3CD.Rows[i]["DueDateForPayment"].ToString()))
			{
				if (DateTime.Compare(Conversions.ToDate(dtForm3CD.Rows[i]["ActualDateOfPayment"].ToString()), Conversions.ToDate(dtForm3CD.Rows[i]["DueDateForPayment"].ToString())) > 0)
				{
					lngCalAmount = checked((long)Math.Round(lngCalAmount + Conversions.ToDouble(dtForm3CD.Rows[i]["SumReceived"].ToString())));
				}
			}
			else
			{
				lngCalAmount = checked((long)Math.Round(lngCalAmount + Conversions.ToDouble(dtForm3CD.Rows[i]["SumReceived"].ToString())));
			}
		}
		if (Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD Clause 20 (b) Amount Rs. " + lngCalAmount + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
		}
		// cl. 21d (A)
		TPITRMod1.strsql = "Select sum(Amount) From Form3CDDisallowance40A3_A Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD Clause 21d (A) Amount Rs. " + lngCalAmount + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[67, 4].Text + "\r\n";
		}
		// cl. 21e
		TPITRMod1.strsql = "Select txt21e From Form3CDMain Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		// This query reads a single stored value rather than a sum.
		lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD Clause 21e Amount Rs. " + lngCalAmount + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
		}
		// cl. 21c Amount Inadmissible
		TPITRMod1.strsql = "Select sum(AmountInadmissible) From Form3CDAmountInadmissible40b40ba Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY ='" + TPITRMod1.strAY + "'";
		lngCalAmount = Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
		if (Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) < lngCalAmount)
		{
			strAuditDetails += "#. Audit Report Form 3CD Clause 21C (Amount Inadmissible) Amount Rs. " + lngCalAmount + " and Schedule OI Sr.No 8(h) Rs. " + sprOI_Sheet1.Cells[61, 4].Text + "\r\n";
		}
		if (Operators.CompareString(strAuditDetails, "", false) != 0)
		{
			strMessage = strMessage + "Audit Report Form 3CD Details.....\r\n";
			strMessage = strMessage + strAuditDetails;
		}
		// The label's text is replaced outright. It carries whatever OldITRAfterDateFile returned
		// even when no other check fired.
		My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage;
	}
	}
}
