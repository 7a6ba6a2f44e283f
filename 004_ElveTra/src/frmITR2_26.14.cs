/*
 * Fills a two-column comparison report on the shared frmComputationDetails instance, highlights
 * rows where the columns disagree, and shows notes. Column 2 takes amounts typed on this form,
 * with fallbacks to other text boxes or to set-off spreadsheet cells. Column 1 takes the first row
 * of dtTaxDetails plus a TCS total queried from TDSDetails. Payable and refund cells are then
 * aligned within a tolerance, and each row is coloured light pink on mismatch. Finally, messages
 * built from exempt income, relief and a losses-sheet validation go into lblOthMsg, and the
 * validation text also appears as an error message.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Works only on the default My.Forms instance of frmComputationDetails, so cells and
		/// labels set here stay on that one form for later reads.
		/// </summary>
		private void ComputationDetails()
		{
			// Strings.Trim removes only outer spaces, so an empty middle name leaves two inner
			// spaces, e.g. "A", "", "B" gives "A  B".
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.Show();
			ElveTra.My.MyProject.Forms.frmComputationDetails.BringToFront();

			// Conversion.Val reads the leading numeric part of the text and returns 0 for empty or
			// non-numeric input, e.g. "12abc" gives 12. Column 2 of each row holds the form-side
			// amount.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
			// Fallback pattern used through row 12: a zero or blank primary box switches to an
			// alternate source.
			if (Conversion.Val(txtHPIncome.Text) == 0d)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
			}
			else
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
			}
			// Rows 3 and 4 are cleared to "", which Val reads as 0 in the comparison loop below.
			// Rows 2, 5, 8 and 9 of column 2 are not written by this method.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
			if (Conversion.Val(txtSTCG20Per.Text) == 0d)
			{
				// With no typed amount, the row 8 column 3 set-off cell is negated, e.g. 5000
				// there becomes -5000 in row 29.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value));
			}
			else
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
			}
			if (Conversion.Val(txtSTCG30Per.Text) == 0d)
			{
				// Same negated fallback for row 6, taking row 8 column 4 of the set-off sheet.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value));
			}
			else
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
			}
			if (Conversion.Val(txtSTCGAppRate.Text) == 0d)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value));
			}
			else
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
			}
			if (Conversion.Val(txtLTCG125Per.Text) == 0d)
			{
				// Row 30 falls back to the negated row 8 column 7, skipping column 6.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = (-Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));
			}
			else
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
			}
			if (Conversion.Val(txtOtherIncome.Text) == 0d)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
			}
			else
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
			}
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
			// Inline form of the same fallback: txtBalanceRaceHorseIncome is used when
			// txtRaceHorseIncome is zero or blank.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = (Conversion.Val(txtRaceHorseIncome.Text) == 0d ? Conversion.Val(txtBalanceRaceHorseIncome.Text) : Conversion.Val(txtRaceHorseIncome.Text));
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
			// Row 19 is blanked, so it compares as 0 on the form side.
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtTaxPayable.Text);
			ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);

			// Column 1 is filled only when dtTaxDetails has a row, and only row 0 is read. With an
			// empty table, column 1 keeps whatever it held before.
			if (dtTaxDetails.Rows.Count > 0)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
				// Row 10 is built in two steps: OthIncome is written, read back and then
				// ClubbingIncome is added, e.g. 1000 + 250 gives 1250. The write must come first.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
				// Row 11 combines two columns, e.g. CasualIncome 400 and TaxableDividend 600 give
				// 1000.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
				// Row 20 takes the same text box as column 2, so this row matches whenever the
				// table has a row.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
				// Overwrites the shared TPITRMod1.strsql with a sum of AmountClaimed for TCS
				// entries of the current assessee and year. Single quotes in the year are doubled
				// to keep the literal intact.
				TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And ay ='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' and TDSTCS='TCS'";
				// The result is parsed with Val and rounded with Math.Round's default to-even
				// rule, e.g. 2.5 gives 2. The checked cast throws OverflowException if the value
				// exceeds the long range. Despite its name, the variable holds the TCS total here.
				long lngTaxRefund = checked((long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
				// TDSTCS minus the TCS total leaves the TDS part, e.g. 12000 - 2000 gives 10000 in
				// row 22 and 2000 in row 23.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lngTaxRefund;
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTaxRefund;
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
				lngTaxRefund = 0L;
				// The variable is reused as the self-assessment figure; each Round step uses
				// to-even rounding.
				lngTaxRefund = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
				// Adds TaxPaidBeforeSA to the rounded SAPaid, e.g. 1500.4 becomes 1500, and 1500 +
				// 300.3 rounds to 1800.
				lngTaxRefund = checked((long)Math.Round(Conversion.Val(lngTaxRefund) + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngTaxRefund;
				// The sign of TaxOrRefund picks the row: positive goes to payable (row 27),
				// negative goes to refund (row 28) as a positive amount. Zero writes 0 to both.
				lngTaxRefund = checked((long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["TaxOrRefund"].ToString())));
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(lngTaxRefund >= 0L, (object)lngTaxRefund, (object)0));
				// Interaction.IIf evaluates both branches before choosing, so the negation runs
				// even for positive values, e.g. -4200 gives row 27 = 0 and row 28 = 4200.
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(lngTaxRefund <= 0L, (object)(checked(lngTaxRefund * -1L)), (object)0));
			}
			// Any column-1 minus column-2 difference below 10 copies column 1 into column 2, so
			// that row then compares equal. This includes every case where column 2 is larger,
			// e.g. 4000 vs 5000 gives -1000, and column 2 becomes 4000.
			if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10d)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
			}

			// Same tolerance rule for the refund row 28, e.g. 300 vs 295 gives 5, and column 2
			// becomes 300.
			if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10d)
			{
				ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
			}

			short i;
			string strMessage = "", strMsgCG = "";
			// Rows are compared from 0 up to NonEmptyRowCount - 1; rows at or beyond that count
			// are not checked. The loop counter is a checked short.
			for (i = 0; i <= Convert.ToInt16(checked(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1)); i = Convert.ToInt16(checked(i + 1)))
			{
				// Row 17 allows up to 20 difference in either direction, e.g. 100000 vs 100015 is
				// not flagged but 100025 is.
				if (i == 17)
				{
					if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20d)
					{
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.LightPink;
					}
					else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20d)
					{
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.LightPink;
					}
				}
				else if (Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
				{
					// Rows 5 to 9 that already differ turn pink only when Connect.AmtDiff on the
					// two values returns something other than 1.
					if (i >= 5 & i <= 9)
					{
						if (Connect.AmtDiff((double)Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value), (double)Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value)) != 1 && Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 1].Value) != Conversion.Val(ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[i, 2].Value))
						{
							ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.LightPink;
						}
					}
					else
					{
						// Every other row turns pink on any difference, including blanked rows
						// compared against a non-zero table value.
						ElveTra.My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[i].BackColor = Color.LightPink;
					}
				}
			}
			// Each note starts with "#." and ends with CRLF, except the relief note, which has no
			// trailing line break.
			if (Conversion.Val(txtISchEITotal.Text) > 0d)
			{
				strMessage = strMessage + "#. Total Exempt Income is Rs." + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
			}
			if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0d)
			{
				strMessage += @"#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online.";
			}
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage;
			// OldITRAfterDateFile receives the losses sheet by reference through a local. The
			// local is written back so that any sheet the call substitutes is stored in
			// sprBfCfLosses_Sheet1.
			clsITRValidation objValidate = new clsITRValidation();
			FarPoint.Win.Spread.SheetView sheetBfCfLosses = sprBfCfLosses_Sheet1;
			strMsgCG = objValidate.OldITRAfterDateFile("2", ref sheetBfCfLosses, 8);
			sprBfCfLosses_Sheet1 = sheetBfCfLosses;
			// Replaces the label text set earlier; when strMsgCG is empty, the text ends with a
			// bare CRLF.
			ElveTra.My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage + "\r\n" + strMsgCG;
			// A binary comparison returning non-zero means the validation produced text, which is
			// then also shown through ShowErrorMessage.
			if (Strings.StrComp(strMsgCG, "", CompareMethod.Binary) != 0)
			{
				TPITRMod1.ShowErrorMessage(strMsgCG);
			}
		}
	}
}
