/*
 * Builds a side-by-side check of this return for a separate computation-details form. Column 2 of
 * that form's report sheet gets each income and tax figure as entered in the return, with schedule
 * grids used when a summary box reads zero. Column 1 gets the same figures from the first row of
 * dtTaxDetails plus database sums. Rows where the two columns disagree beyond per-row tolerances
 * are painted red. A message is then built from regime, audit, relief, deduction and loss checks
 * and from Form 3CD amounts compared against Schedule OI, and is shown on the form's lblOthMsg
 * label.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		/// <summary>
		/// Reads the current form's text boxes and grids, the first row of dtTaxDetails, and
		/// TPITRMod1.intAssesseeNo and strAY for the database lookups. It writes only to
		/// frmComputationDetails: its name label, report sheet, row colours and lblOthMsg.
		/// </summary>
		private void ComputationDetails()
		{
			// The target form is shown and brought forward before any cell is filled, so the
			// values appear on a form that is already open.
			MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
			MyProject.Forms.frmComputationDetails.Show();
			MyProject.Forms.frmComputationDetails.BringToFront();
			// In this sheet, column 2 holds the figure as per the return and column 1 holds the
			// figure as per the tax computation. Rows 0 to 28 are fixed heads of income and tax.
			SheetView sheetReport = MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1;

			// Figures as per the return sheet
			sheetReport.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
			// Conversion.Val turns an empty or non-numeric box into 0. So a blank summary box
			// takes the fallback branch, the same as a real zero.
			if (Conversion.Val(txtHPIncome.Text) == 0d)
			{
				sheetReport.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
			}
			else
			{
				sheetReport.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
			}

			// With no business income in the summary box, the set-off grid's row 7 figure is taken
			// and its sign flipped. For example, a cell holding 25000 is written as -25000.
			if (Conversion.Val(txtPGFromBusiness.Text) == 0d)
			{
				if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) != 0d)
				{
					sheetReport.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * -1d;
				}
				else
				{
					sheetReport.Cells[2, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value) * -1d;
				}
			}
			else
			{
				sheetReport.Cells[2, 2].Value = Conversion.Val(txtPGFromBusiness.Text);
			}

			// Speculative profit falls back through the schedules. If business income is zero or
			// more, set-off cell [4,4] is used only when both set-off [3,3] and Schedule BP
			// [106,5] are positive; otherwise Schedule BP [106,5] is used. If business income is
			// negative, [106,5] is used when BP [74,5] is negative, else [4,4].
			if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) == 0d)
			{
				if (Conversion.Val(txtPGFromBusiness.Text) >= 0d)
				{
					if (Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value) > 0d && Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value) > 0d)
					{
						sheetReport.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
					}
					else
					{
						sheetReport.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
					}
				}
				else if (Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) < 0d)
				{
					sheetReport.Cells[3, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
				}
				else
				{
					sheetReport.Cells[3, 2].Value = Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value);
				}
			}
			else
			{
				sheetReport.Cells[3, 2].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
			}

			if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) == 0d)
			{
				sheetReport.Cells[4, 2].Value = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
			}
			else
			{
				sheetReport.Cells[4, 2].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
			}

			// Rows 5 to 9 take each capital-gains summary box as entered. When a box is zero, they
			// take the matching column of row 9 in the capital-gains set-off grid, negated.
			if (Conversion.Val(txtSTCG15Per.Text) == 0d)
			{
				sheetReport.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value);
			}
			else
			{
				sheetReport.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
			}

			if (Conversion.Val(txtSTCG30Per.Text) == 0d)
			{
				sheetReport.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value);
			}
			else
			{
				sheetReport.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
			}

			if (Conversion.Val(txtSTCGAppRate.Text) == 0d)
			{
				sheetReport.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
			}
			else
			{
				sheetReport.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
			}

			if (Conversion.Val(txtLTCG10Per.Text) == 0d)
			{
				sheetReport.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value);
			}
			else
			{
				sheetReport.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
			}

			if (Conversion.Val(txtLTCG20Per.Text) == 0d)
			{
				sheetReport.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
			}
			else
			{
				sheetReport.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
			}

			// Other income falls back to the income-from-other-sources box when the summary box is
			// zero.
			if (Conversion.Val(txtOtherIncome.Text) == 0d)
			{
				sheetReport.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
			}
			else
			{
				sheetReport.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
			}

			sheetReport.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
			sheetReport.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text);
			sheetReport.Cells[13, 2].Value = Conversion.Val(txtLossesOfCurrentYear.Text);
			sheetReport.Cells[14, 2].Value = Conversion.Val(txtGrossTotalIncome.Text);
			sheetReport.Cells[15, 2].Value = Conversion.Val(txtSplIncome.Text);
			sheetReport.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
			sheetReport.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
			sheetReport.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
			sheetReport.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
			sheetReport.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
			sheetReport.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
			sheetReport.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
			sheetReport.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
			// Self-assessment tax and total taxes paid on the return side both include the tax
			// entered as paid under 140B. For example, SA 4000 plus 140B 6000 shows 10000.
			sheetReport.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
			sheetReport.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
			sheetReport.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
			sheetReport.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);

			// Figures as per the income tax computation
			long lResult = 0L;
			long lResult1 = 0L;
			// If dtTaxDetails has no rows, column 1 keeps whatever the sheet already held. The
			// tolerance checks and highlighting below still run against those values.
			if (dtTaxDetails.Rows.Count > 0)
			{
				DataRow taxRow = dtTaxDetails.Rows[0];
				sheetReport.Cells[0, 1].Value = Conversion.Val(taxRow["SalIncome"].ToString());
				sheetReport.Cells[1, 1].Value = Conversion.Val(taxRow["HPIncome"].ToString());
				sheetReport.Cells[2, 1].Value = Conversion.Val(taxRow["BussIncome"].ToString());
				sheetReport.Cells[3, 1].Value = Conversion.Val(taxRow["SpeculationProfit"].ToString());
				sheetReport.Cells[4, 1].Value = Conversion.Val(taxRow["SpecifiedProfit"].ToString());
				sheetReport.Cells[5, 1].Value = Conversion.Val(taxRow["STCG111A"].ToString());
				sheetReport.Cells[6, 1].Value = Conversion.Val(taxRow["STCG30"].ToString());
				sheetReport.Cells[7, 1].Value = Conversion.Val(taxRow["STCGOther"].ToString());
				sheetReport.Cells[8, 1].Value = Conversion.Val(taxRow["LTCG10"].ToString());
				sheetReport.Cells[9, 1].Value = Conversion.Val(taxRow["LTCG20"].ToString());
				sheetReport.Cells[10, 1].Value = Conversion.Val(taxRow["OthIncome"].ToString());
				// Clubbed income is added on top of other income in the computation column, so row
				// 10 column 1 is OthIncome plus ClubbingIncome.
				sheetReport.Cells[10, 1].Value = Conversion.Val(sheetReport.Cells[10, 1].Value) + Conversion.Val(taxRow["ClubbingIncome"].ToString());
				sheetReport.Cells[11, 1].Value = Conversion.Val(taxRow["CasualIncome"].ToString()) + Conversion.Val(taxRow["TaxableDividend"].ToString());
				sheetReport.Cells[12, 1].Value = Conversion.Val(taxRow["RaceHorsesProfit"].ToString());
				sheetReport.Cells[16, 1].Value = Conversion.Val(taxRow["DeductibleAmtTotal"].ToString());
				// Row 17 of the computation column is income after set-off plus long-term capital
				// gains after set-off.
				sheetReport.Cells[17, 1].Value = Conversion.Val(taxRow["IncomeAfterSetOff"].ToString()) + Conversion.Val(taxRow["LTCGAfterSetOff"].ToString());
				sheetReport.Cells[18, 1].Value = Conversion.Val(taxRow["AgriIncome"].ToString());
				sheetReport.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
				sheetReport.Cells[21, 1].Value = Conversion.Val(taxRow["TaxAftRelief"].ToString());

				// The assessment year is escaped once, with null treated as an empty string, and
				// reused in all three queries below.
				string strAYEscaped = MySqlHelper.EscapeString(TPITRMod1.strAY ?? "");
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + strAYEscaped + "' and TDSTCS='TCS'";
				object tcsClaimed = Connect.Getsqlvalue(TPITRMod1.strsql, null);
				// A NULL sum, as when no TCS rows exist, counts as 0.
				lResult1 = Information.IsDBNull(tcsClaimed) ? 0L : Conversions.ToLong(Conversion.Val(tcsClaimed));
				object tdsTcs = taxRow["TDSTCS"];
				// The TDSTCS column holds TDS and TCS together, so TDS is shown net of the TCS
				// claimed. For example, TDSTCS 5000 with TCS claimed 1200 shows TDS 3800 and TCS
				// 1200.
				sheetReport.Cells[22, 1].Value = Conversion.Val(Information.IsDBNull(tdsTcs) ? (object)0 : tdsTcs) - lResult1;
				sheetReport.Cells[23, 1].Value = lResult1;
				object advTaxPaid = taxRow["AdvTaxPaid"];
				sheetReport.Cells[24, 1].Value = Conversion.Val(Information.IsDBNull(advTaxPaid) ? (object)0 : advTaxPaid);

				// The self-assessment figure is SAPaid, plus the ITRU 140B(1) payments sum, plus
				// TaxPaidBeforeSA. The total is rounded to a whole number after each addition,
				// using Math.Round's default round-half-to-even rule, so 2.5 becomes 2.
				lResult = (long)Math.Round(Conversion.Val(taxRow["SAPaid"].ToString()));
				TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYEscaped + "' AND PaymentType = '140B(1)'";
				lResult = (long)Math.Round(lResult + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
				lResult = (long)Math.Round(lResult + Conversion.Val(taxRow["TaxPaidBeforeSA"].ToString()));
				sheetReport.Cells[25, 1].Value = lResult;

				// Tax due is read from the ITRU table rather than from dtTaxDetails.
				TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + strAYEscaped + "'";
				sheetReport.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
			}

			// When the computation figure is less than 10 above the return figure, the return cell
			// is overwritten with the computation figure so the row will not be flagged. For
			// example, 1005 against 1000 becomes 1005 in both columns. The test is one-sided, so a
			// computation figure below the return figure, such as 1000 against 5000, also gives a
			// difference under 10 and is copied over.
			if (Conversion.Val(sheetReport.Cells[27, 1].Value) - Conversion.Val(sheetReport.Cells[27, 2].Value) < 10d)
			{
				sheetReport.Cells[27, 2].Value = Conversion.Val(sheetReport.Cells[27, 1].Value);
			}
			if (Conversion.Val(sheetReport.Cells[28, 1].Value) - Conversion.Val(sheetReport.Cells[28, 2].Value) < 10d)
			{
				sheetReport.Cells[28, 2].Value = Conversion.Val(sheetReport.Cells[28, 1].Value);
			}

			// Highlight rows where both computations differ
			int lastReportRow = sheetReport.NonEmptyRowCount - 1;
			for (int row = 0; row <= lastReportRow; row++)
			{
				double taxAmount = Conversion.Val(sheetReport.Cells[row, 1].Value);
				double returnAmount = Conversion.Val(sheetReport.Cells[row, 2].Value);
				// Row 17 tolerates up to 20 either way. For example, 100000 against 100015 stays
				// uncoloured, while 100000 against 100025 turns red.
				if (row == 17)
				{
					if (returnAmount - taxAmount > 20d)
					{
						sheetReport.Rows[row].BackColor = Color.Red;
					}
					else if (taxAmount - returnAmount > 20d)
					{
						sheetReport.Rows[row].BackColor = Color.Red;
					}
				}
				else if (taxAmount != returnAmount)
				{
					// For the capital-gains rows 5 to 9, a mismatch is coloured only when
					// Connect.AmtDiff does not return 1 for the pair. Every other row turns red on
					// any inequality.
					if (row >= 5 && row <= 9)
					{
						if (Connect.AmtDiff(taxAmount, returnAmount) != 1 && taxAmount != returnAmount)
						{
							sheetReport.Rows[row].BackColor = Color.Red;
						}
					}
					else
					{
						sheetReport.Rows[row].BackColor = Color.Red;
					}
				}
			}
			MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);

			// strMsg starts as null. C# string concatenation treats null as empty, so the first +=
			// simply yields the appended text.
			string strMsg = null;
			if (cboNewTaxRegime.Text == "Yes")
			{
				strMsg += "Assessee Opted New Tax Regime Calculation.\r\n";
			}
			// When no auditor name is entered, the non-audited note is added only if no Schedule
			// IF partner row is marked "Y" in column 2.
			if (txtAuditorName.Text == "")
			{
				bool blnAudited = false;
				int lastPartnerRow = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= lastPartnerRow; i++)
				{
					if (sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text == "Y")
					{
						blnAudited = true;
					}
				}
				if (!blnAudited)
				{
					strMsg += "This Return is Non-Audited.\r\n";
				}
			}

			// The total exempt income line is appended in every case, even when it is 0.
			strMsg = strMsg + "Total Exempt Income Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
			if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0d)
			{
				strMsg += "Claimed Relief u/s 90/91 so don't forget to furnishing of Form 67.\r\n";
			}
			if (Conversion.Val(txtRelief89.Text) > 0d)
			{
				strMsg += "Claimed Relief u/s 89 so don't forget to furnishing of Form 10E online.\r\n";
			}

			int lastDeductionRow = sprDeduction_Sheet1.NonEmptyRowCount - 1;
			// The check runs once per deduction row, so two rows with the same section add the
			// same reminder twice.
			for (i = 0; i <= lastDeductionRow; i++)
			{
				string section = sprDeduction_Sheet1.Cells[i, 0].Text;
				if (section == "80IA" || section == "80IB")
				{
					strMsg += "If Deduction u/s 80-I (7) or u/s 80-IA (7) or u/s 80-IB is claimed so don't forget to Fill Form 10CCB.\r\n";
				}
				if (section == "80JJAA")
				{
					strMsg += "If Deduction u/s 80JJAA is claimed so don't forget to submit Form 10DA.\r\n";
				}
			}
			if (Conversion.Val(txtTotalSch10AA.Text) > 0d)
			{
				strMsg += "If Deduction u/s 10A/10AA is claimed so don't forget to submit Form 56F.\r\n";
			}

			int lastFirmRow = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
			// One line is added for each Schedule IF firm marked "N" in column 2.
			for (int firmRow = 0; firmRow <= lastFirmRow; firmRow++)
			{
				if (sprSchIFPartenerDetail_Sheet1.Cells[firmRow, 2].Text == "N")
				{
					strMsg = strMsg + "Schedule IF - Firm " + sprSchIFPartenerDetail_Sheet1.Cells[firmRow, 0].Text + " is not Audited.\r\n";
				}
			}

			clsITRValidation objclsITRValidation = new clsITRValidation();
			SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
			// The carried-forward-loss sheet is passed by ref and written back to the field
			// afterwards. Any sheet the validator assigns to the parameter therefore replaces
			// sprBfCfLosses_Sheet1.
			strMsg += objclsITRValidation.OldITRAfterDateFile("3", ref sheetBfCfLosses, 11);
			sprBfCfLosses_Sheet1 = sheetBfCfLosses;

			// Compare audit report (Form 3CD) amounts with Schedule OI
			clsAuditReportValidation objclsAuditReportValidation = new clsAuditReportValidation();
			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause16A().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[11, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 16A Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 5(a) Rs. " + sprOI_Sheet1.Cells[11, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause16B().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[12, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 16B Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 5(b) Rs. " + sprOI_Sheet1.Cells[12, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause16C().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[13, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 16C Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 5(C) Rs. " + sprOI_Sheet1.Cells[13, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause16D().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[14, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 16D Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 5(D) Rs. " + sprOI_Sheet1.Cells[14, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause20A().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 20A Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 6(C) Rs. " + sprOI_Sheet1.Cells[20, 4].Text + "\r\n";
			}

			// Clause20B is called for its effect, and its two result fields are read only
			// afterwards and added together. For example, 1500 after due date plus 500 difference
			// gives 2000 to compare with OI row 28.
			objclsAuditReportValidation.Clause20B();
			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblAfterDueDate));
			lResult = (long)Math.Round(lResult + Conversion.Val((object)objclsAuditReportValidation.dblDiffReceived_Paid));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 20(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 6(k) Rs. " + sprOI_Sheet1.Cells[28, 4].Text + "\r\n";
			}

			// As with Clause20B, Clause20i runs first and dbl21i is read after it.
			objclsAuditReportValidation.Clause20i();
			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dbl21i));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 20i Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 6(d) Rs. " + sprOI_Sheet1.Cells[21, 4].Text + "\r\n";
			}

			// Clause21ia is called before the five clause 21(a) fields read below, each of which
			// is checked against its own OI row from 38 to 44.
			objclsAuditReportValidation.Clause21ia();
			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblCapExp));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Capital Expenditure Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(a) Rs. " + sprOI_Sheet1.Cells[38, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblPerExp));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Personal Expenditure Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(b) Rs. " + sprOI_Sheet1.Cells[39, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblAdvExp));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Advertisement expenditure Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(d) Rs. " + sprOI_Sheet1.Cells[41, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblViolationLawExp));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) penalty or fine by violation of any law Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(e) Rs. " + sprOI_Sheet1.Cells[42, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblOthPenaltyExp));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) any other Penalty or Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(f) Rs. " + sprOI_Sheet1.Cells[43, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dblProhibitedExp));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(a) Expenditure incurred for any purpose which is an offense or which is prohibited by law Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[44, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause21g().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(g) Amount of any liability of a contingent nature Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 7(g) Rs. " + sprOI_Sheet1.Cells[45, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause21bia_bib().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[49, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(i)(A) and 21B(i)(B) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(a) Rs. " + sprOI_Sheet1.Cells[49, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause21biia_biib().ToString()));
			// This check flags only when the OI figure is below 30 percent of the audit amount.
			// For example, an audit amount of 10000 gives a threshold of 3000, so OI 2500 is
			// reported and OI 4000 is not.
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[50, 4].Value) < lResult * 0.3)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(ii)(A) and 21B(ii)(B) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(b) Rs. " + sprOI_Sheet1.Cells[50, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause21biiia_biiib().ToString()));
			// These two checks flag only when the OI figure is smaller than the audit amount. A
			// larger OI figure passes.
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[51, 4].Value) < lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21B(iii)(A) and 21B(iii)(B) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(c) Rs. " + sprOI_Sheet1.Cells[51, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val(objclsAuditReportValidation.Clause21bvii().ToString()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value) < lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD clause 21(b)(vii) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(d) Rs. " + sprOI_Sheet1.Cells[52, 4].Text + "\r\n";
			}

			// dbl21bv, dbl21bvi, dbl21e and dbl21f are read without a call just before them, so
			// they hold whatever the earlier calls on this object left there.
			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dbl21bv));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(v) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(f) Rs. " + sprOI_Sheet1.Cells[54, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dbl21bvi));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(b)(vi) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(g) Rs. " + sprOI_Sheet1.Cells[55, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.Clause21C()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[56, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(c) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 8A(h) Rs. " + sprOI_Sheet1.Cells[56, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.Clause21da()));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d)(A) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 9(b) Rs. " + sprOI_Sheet1.Cells[62, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dbl21e));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(e) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 9(c) Rs. " + sprOI_Sheet1.Cells[63, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.dbl21f));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 21(d) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 9(d) Rs. " + sprOI_Sheet1.Cells[64, 4].Text + "\r\n";
			}

			// The same method serves both the 26(A) and 26(B) groups. The first argument picks the
			// group and the second picks the 43B sub-clause, and each pair maps to its own OI row:
			// 68 to 75 for 26(A) and 79 to 86 for 26(B).
			lResult = (long)Math.Round(Conversion.Val((object)objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(a)")));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(a) Rs. " + sprOI_Sheet1.Cells[68, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(b)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(b) Rs. " + sprOI_Sheet1.Cells[69, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(c)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(c) Rs. " + sprOI_Sheet1.Cells[70, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(d)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(d) Rs. " + sprOI_Sheet1.Cells[71, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(e)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(e) Rs. " + sprOI_Sheet1.Cells[72, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(f)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(f) Rs. " + sprOI_Sheet1.Cells[73, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Aa", "43B(g)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(A)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 10(g) Rs. " + sprOI_Sheet1.Cells[75, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(a)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(a) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(a) Rs. " + sprOI_Sheet1.Cells[79, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(b)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(b) Rs. " + sprOI_Sheet1.Cells[80, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(c)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(c) Rs. " + sprOI_Sheet1.Cells[81, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(d)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(d) Rs. " + sprOI_Sheet1.Cells[82, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(da)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(da) Rs. " + sprOI_Sheet1.Cells[83, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(e)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(e) Rs. " + sprOI_Sheet1.Cells[84, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(f)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(f) Rs. " + sprOI_Sheet1.Cells[85, 4].Text + "\r\n";
			}

			lResult = (long)Math.Round(objclsAuditReportValidation.Clause26Aa_Ba("26Bb", "43B(g)"));
			if (lResult != 0L && Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) != lResult)
			{
				strMsg = strMsg + "#. Audit Report Form 3CD Clause 26(B)(b) Amount Rs. " + lResult.ToString() + " and Schedule OI Sr.No 11(g) Rs. " + sprOI_Sheet1.Cells[86, 4].Text + "\r\n";
			}

			// The assembled message replaces any previous text on the label, and is an empty
			// string only if no check added anything.
			MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMsg;
		}
	}
}
